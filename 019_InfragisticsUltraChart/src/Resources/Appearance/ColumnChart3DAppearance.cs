/*
 * Holds the one setting of a 3D column chart: the spacing between columns. The setter passes the
 * value, with bounds 0 and DefaultBarColumnInterSpacingMax, to ValidatePropertyInt before storing
 * it and calling UpdateAll. ShouldSerialize is true only when the spacing differs from
 * DefaultBarColumnInterSpacing.
 */
using System.ComponentModel;
using System.Web.UI;
using System.ComponentModel.Design.Serialization;
using System.ComponentModel.Design;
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
	public class ColumnChart3DAppearance : ChartTypeAppearance
	{
		int column_spacing = DefaultConstants.DefaultBarColumnInterSpacing;

		public ColumnChart3DAppearance()
		{
		}

		public ColumnChart3DAppearance(IChartComponent component) : base(component)
		{
		}

		// Affects chart types
		[LocalizedDescription("SR_69")
		,NotifyParentProperty(true)
		]
		public int ColumnSpacing
		{
			get { return this.column_spacing; }
			set
			{
				ValidatePropertyInt("ColumnSpacing", value, 0, DefaultConstants.DefaultBarColumnInterSpacingMax);
				this.column_spacing = value;
				this.UpdateAll(false, true);
			}
		}
		protected bool ShouldSerializeColumnSpacing()	{ return this.column_spacing != DefaultConstants.DefaultBarColumnInterSpacing; }
		/// <summary>
		/// Resetting through the property rather than the field keeps both the range check and
		/// UpdateAll in the path.
		/// </summary>
		public void ResetColumnSpacing() {this.ColumnSpacing = DefaultConstants.DefaultBarColumnInterSpacing;}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			return ShouldSerializeColumnSpacing();			
		}
	}
}
