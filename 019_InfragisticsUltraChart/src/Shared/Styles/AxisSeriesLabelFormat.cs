/*
 * Series axis label choices: none, the series label, or custom.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum AxisSeriesLabelFormat
	{
		None,
		SeriesLabel,
		Custom
	}
}
