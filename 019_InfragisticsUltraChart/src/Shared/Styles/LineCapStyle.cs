/*
 * UltraChartInternal counts on from Diamond (2), so it shares value 3 with Flat.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum LineCapStyle
	{
		NoAnchor			= 0,
		ArrowAnchor			= 1,
		DiamondAnchor		= 2,
		Flat				= 3,
		Round				= 4,
		RoundAnchor			= 5,
		Square				= 6,
		SquareAnchor		= 7,
		Triangle			= 8,
		Arrow = ArrowAnchor, Diamond = DiamondAnchor, UltraChartInternal
	}
}
