/*
 * Medium, 11, serves as the pixel font size for scatter symbols; Auto is -1 and None is 0.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum SymbolIconSize
	{
		Auto = -1,
		Small = 5,
		Medium = 11,
		Large =17,
		SizeSmall = Small, SizeMedium = Medium, SizeNormal = Medium, SizeLarge = Large, ExtraLarge = 23, None = 0
	}
}
