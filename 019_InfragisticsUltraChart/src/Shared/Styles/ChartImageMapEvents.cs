/*
 * Three mouse event kinds: over, out and clicked.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum ChartImageMapEvents
	{
		MouseOver,
		MouseOut,
		MouseClicked
	}
}
