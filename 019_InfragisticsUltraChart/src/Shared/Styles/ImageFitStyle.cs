/*
 * Image fit Tiled (0) or StretchedFit (1), with AsIs and Stretch as aliases.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
    public enum ImageFitStyle
	{
		Tiled,
        StretchedFit,
        AsIs = Tiled, Stretch = StretchedFit
	}
}
