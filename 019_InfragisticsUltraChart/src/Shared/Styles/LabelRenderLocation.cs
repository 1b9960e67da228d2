/*
 * Twelve distinct render locations, TitleLayer 0 through ToolTip 11; none aliases another.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum LabelRenderLocation
	{
		TitleLayer, 
		GridLayer, 
		ChartLayer,
		AdornmentLayer,
        Axis,
        AboveLayers, AxisLine, AxisName, BelowLayers, Center, Legend, ToolTip
	}
}
