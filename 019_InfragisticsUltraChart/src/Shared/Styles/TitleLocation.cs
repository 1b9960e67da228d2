/*
 * Title positions 0 to 3; TopLeft and the uppercase names alias them.
 */
namespace Infragistics.UltraChart.Shared.Styles {
public enum TitleLocation
{
	Top,
	Left,
	Right,
	Bottom,
	TopLeft = Top, TOP = Top, LEFT = Left, RIGHT = Right, BOTTOM = Bottom
}
}
