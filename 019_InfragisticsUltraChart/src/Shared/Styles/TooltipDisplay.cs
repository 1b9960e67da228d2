/*
 * Tooltip trigger choices, from Never 0 through DataPointSelection 4.
 */
namespace Infragistics.UltraChart.Shared.Styles {
	public enum TooltipDisplay
	{
		Never,
		MouseMove,
		MouseClick, OnMouseHover, DataPointSelection
	}
}
