/*
 * Holds the two spacing settings of a 2D column chart: between columns and between series. Each
 * setter checks the value against 0 and its own maximum with ValidatePropertyInt, stores it, and
 * calls UpdateAll; the Reset methods route through those setters. ShouldSerialize is true when
 * either spacing differs from its DefaultConstants value.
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


using Infragistics.Shared.Serialization;

namespace Infragistics.UltraChart.Resources.Appearance
{
	public class ColumnChartAppearance :ChartTypeAppearance
	{
		int column_spacing = DefaultConstants.DefaultBarColumnInterSpacing;
		int series_spacing = DefaultConstants.DefaultBarColumnSeriesSpacing;

		public ColumnChartAppearance()
		{
		}

		public ColumnChartAppearance(IChartComponent component) : base(component)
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
				// The column bound is DefaultBarColumnInterSpacingMax, the same one the 3D column
				// appearance uses, and the check runs before the field is written.
				ValidatePropertyInt("ColumnSpacing", value, 0, DefaultConstants.DefaultBarColumnInterSpacingMax);
				this.column_spacing = value;
				this.UpdateAll(false, true);
			}
		}
		protected bool ShouldSerializeColumnSpacing()	{ return this.column_spacing != DefaultConstants.DefaultBarColumnInterSpacing; }
		public void ResetColumnSpacing() {this.ColumnSpacing = DefaultConstants.DefaultBarColumnInterSpacing;}

		// Affects chart types
		[LocalizedDescription("SR_70")
		,NotifyParentProperty(true)
		]
		public int SeriesSpacing
		{
			get { return this.series_spacing; }
			set
			{
				// Series spacing has its own maximum, DefaultBarColumnSeriesSpacingMax, and its
				// own default.
				ValidatePropertyInt("SeriesSpacing", value, 0, DefaultConstants.DefaultBarColumnSeriesSpacingMax);
				this.series_spacing = value;
				this.UpdateAll(false, true);
			}
		}
		protected bool ShouldSerializeSeriesSpacing()	{ return this.series_spacing != DefaultConstants.DefaultBarColumnSeriesSpacing; }
		public void ResetSeriesSpacing() {this.SeriesSpacing = DefaultConstants.DefaultBarColumnSeriesSpacing;}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			// Example: column spacing left at its default and series spacing changed gives true,
			// so the whole appearance is written.
			return ShouldSerializeColumnSpacing() || ShouldSerializeSeriesSpacing();			
		}
	}
}
