/*
 * Axis placement choices Default, Flipped, Both and Zero, valued 0 to 3.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum AxisAlignment
	{ 
		Default,
		Flipped,
		Both,
		Zero
	}
}
