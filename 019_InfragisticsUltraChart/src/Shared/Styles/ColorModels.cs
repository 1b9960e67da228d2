/*
 * Members after AutomaticColors (3) count on from it, so DataArea equals CustomLinear (4) and
 * Logarithmic equals CustomRandom (5).
 */
namespace Infragistics.UltraChart.Shared.Styles 
{
	public enum ColorModels
	{
		LinearRange,
		LinearRandom,
		PureRandom,
		Wireframe,
		CustomLinear,
		CustomRandom,
		AutomaticColors = Wireframe, DataArea, Logarithmic, Exponential_CustomB, Logarithmic_CustomB, CustomPalette, CustomSkin = CustomPalette
	}
}
