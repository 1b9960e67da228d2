/*
 * Declares the handler for data-click events, which receive the sender and ChartDataEventArgs.
 */
using Infragistics.UltraChart.Data;

namespace Infragistics.UltraChart.Shared.Events
{
	public delegate void ChartDataClickedEventHandler(object sender, ChartDataEventArgs e);
}
