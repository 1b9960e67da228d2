using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;

#if PRO_VERSION
using Infragistics.UltraChart.Core.PRO.Util;
#endif

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// RadarLayer.
	/// </summary>
	public class RadarLayer : ChartLayer
	{
		public RadarLayer(IChartComponent component, ChartCore core)
            : base(component,core)
		{		
		}
	}
}
