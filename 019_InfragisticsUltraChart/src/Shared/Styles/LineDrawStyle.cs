/*
 * Line dash patterns, from Solid 0 through Dot 4.
 */
namespace Infragistics.UltraChart.Shared.Styles 
{
	public enum LineDrawStyle
	{
		Solid			= 0,
		Dash			= 1,
		DashDot			= 2,
		DashDotDot		= 3,
		Dot				= 4
	}
}
