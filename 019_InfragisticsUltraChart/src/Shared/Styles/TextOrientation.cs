/*
 * Text orientations valued 0 to 7, all distinct, with Horizontal at 2.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum TextOrientation
	{
		VerticalLeftFacing,
		VerticalRightFacing,
		Horizontal,
		HorizontalLeftFacing, Unrotated, Vertical, Rotate270, Downward
	}
}
