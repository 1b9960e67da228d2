/*
 * Holds the render quality of a heat map chart and keeps an integer copy of it in numSubsets. The
 * component constructor and the RenderQuality setter both refresh that copy from the enum's
 * numeric value. The setter then calls UpdateAll, and ResetRenderQuality goes through that setter.
 */
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Editor;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Core;
using Infragistics.UltraChart.Core.Styles;
using Infragistics.UltraChart.Core.Layers;
using Infragistics.Shared;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;

using Infragistics.UltraChart.Data;
using Infragistics.Shared.Serialization;

namespace Infragistics.UltraChart.Resources.Appearance
{
	public class HeatMapChartAppearance : ChartTypeAppearance
	{
		HeatMapRenderQuality renderQuality = DefaultConstants.DefaultHeatMapRenderQuality;

		/// <summary>
		/// Equals (int)renderQuality after the component constructor or any set. The parameterless
		/// constructor leaves it at 0 until RenderQuality is assigned.
		/// </summary>
		private int numSubsets;

		public HeatMapChartAppearance()
		{
		}

		public HeatMapChartAppearance(IChartComponent component) : base(component)
		{
			this.numSubsets = (int)renderQuality;  // Saves from by calling it every time inside ISE draw call.
		}


		// Affects chart types
		[LocalizedDescription("SR_83")
		,NotifyParentProperty(true)
		]
		public HeatMapRenderQuality RenderQuality
		{
			get { return this.renderQuality; }
			set 
			{
				this.renderQuality = value;
				this.numSubsets = (int)renderQuality; // Save so we aren't calling it every time inside the ISE draw call.
				
                this.UpdateAll(false, true);
			}
		}
		protected bool ShouldSerializeRenderQuality()	{ return this.renderQuality != DefaultConstants.DefaultHeatMapRenderQuality; }
		public void ResetRenderQuality() { this.RenderQuality = DefaultConstants.DefaultHeatMapRenderQuality; }
		
		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			return ShouldSerializeRenderQuality();			
		}
	}
}
