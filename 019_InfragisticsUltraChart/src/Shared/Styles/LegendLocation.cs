/*
 * Legend positions Top, Left, Right and Bottom, explicitly valued 0 to 3.
 */
namespace Infragistics.UltraChart.Shared.Styles 
{
	public enum LegendLocation
	{
			Top				= 0,
			Left			= 1,
			Right			= 2,
			Bottom			= 3
	}
}
