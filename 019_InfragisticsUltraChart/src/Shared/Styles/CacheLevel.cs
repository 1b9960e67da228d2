/*
 * Levels 0 to 3 are explicit; NO_CHART through ALL continue at 4 to 7.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum CacheLevel
	{ 
		SceneGraphLevelCache	= 0, 
		ImageLevelCache			= 1,
		LayerLevelCache			= 2,
		AdornmentLayerCache		= 3,
		NO_CHART, LAYOUT, DATA, ALL
	}
}
