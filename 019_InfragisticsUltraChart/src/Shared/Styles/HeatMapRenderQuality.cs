/*
 * Quality levels are valued 1 to 4, so the default zero value names no member.
 */
namespace Infragistics.UltraChart.Shared.Styles 
{
	public enum HeatMapRenderQuality
	{
		LowQuality		= 1,
		MediumQuality	= 2,
		HighQuality		= 3,
		SuperQuality	= 4
	}
}
