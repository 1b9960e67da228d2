/*
 * Pie label content choices, from None 0 through Custom 5.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum PieLabelFormat
	{
		None,
		PercentValue,
		DataValue,
		ItemLabel,
		LabelAndPercent,
		Custom
	}
}
