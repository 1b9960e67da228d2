/*
 * Bubble shapes, explicitly valued 0 to 3.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum BubbleShape
	{ 
		Triangle = 0,
		Circle = 1,
		Square = 2,
		InvertedTriangle = 3
	}
}
