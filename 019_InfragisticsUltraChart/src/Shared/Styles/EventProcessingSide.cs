/*
 * Chooses whether events are processed client side (0) or server side (1).
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum EventProcessingSide
	{ 
		ClientSide,
		ServerSide
	}
}
