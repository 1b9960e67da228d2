/*
 * Tooltip content styles, from None 0 through Custom 4.
 */
namespace Infragistics.UltraChart.Shared.Styles {
	public enum TooltipStyle
	{
		None,
		DataValue,
		LabelPlusDataValue,
		RowColumnPlusDataValue,
		Custom
	}
}
