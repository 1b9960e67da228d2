/*
 * Columns Open, High, Low and Close, explicitly valued 0 to 3.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum HingeColumnType
	{
		Open		= 0,
		High		= 1,
		Low			= 2,
		Close		= 3
	}
}
