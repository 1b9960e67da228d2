/*
 * Declares the handler signature for back-color change events, which take
 * ChartBackColorChangedEventArgs.
 */
namespace Infragistics.UltraChart.Shared.Events
{
	public delegate void BackColorChangedEventHandler(object sender, ChartBackColorChangedEventArgs e);
}
