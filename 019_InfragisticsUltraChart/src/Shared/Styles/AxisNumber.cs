/*
 * Numbers the axes X 0, Y 1 and Z 2; X, Y and Z alias them.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum AxisNumber
	{
		X_Axis = 0,
		Y_Axis = 1,
		Z_Axis = 2,
		X = X_Axis, Y = Y_Axis, Z = Z_Axis
	}
}
