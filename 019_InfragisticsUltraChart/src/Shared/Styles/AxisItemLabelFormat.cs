/*
 * Item axis label content choices, from None 0 through UseAxisItemLabels 5.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum AxisItemLabelFormat
	{
		None,
		ItemLabel,
		DataValue,
		LabelAndData,
		Custom,
		UseAxisItemLabels
	}
}
