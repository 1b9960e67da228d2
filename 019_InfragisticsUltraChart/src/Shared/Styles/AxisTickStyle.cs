/*
 * Tick spacing modes; SmartInterval takes value 2, after the explicit pair.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum AxisTickStyle
	{
		DataInterval 		= 0,
		Percentage 			= 1,
		SmartInterval
	}
}
