/*
 * Holds the look of one set of axis gridlines, major or minor: visibility, draw style, colour,
 * thickness and alpha. The internal constructor records the grid type and loads the matching Major
 * or Minor defaults. Every ShouldSerialize and Reset method branches on that same type, so each
 * default is compared and restored against the type it came from. Setters report changes with
 * UpdateParentProperty instead of UpdateAll, and the parent and property name go to the
 * AppearanceHelper base.
 */
using System.ComponentModel;
using System.Web.UI;
using System.ComponentModel.Design.Serialization;
using System.ComponentModel.Design;
using System.Drawing;
using System.Drawing.Design;
using System;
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

namespace Infragistics.UltraChart.Resources.Appearance
{
	public class GridlinesAppearance : AppearanceHelper
	{
		/// <summary>
		/// Decides which set of defaults each serialization test and Reset method uses.
		/// </summary>
		GridlinesType gridType;
		bool visible;
		Color color;
		byte alpha;
		LineDrawStyle lineStyle;
		/// <summary>
		/// Thickness has one default shared by both grid types, unlike the other settings.
		/// </summary>
		int thickness = DefaultConstants.DefaultLineLineThickness;

		/// <summary>
		/// Leaves gridType at its zero value, Major, and visible, color, alpha and lineStyle at
		/// their type defaults; only thickness gets a DefaultConstants value.
		/// </summary>
		public GridlinesAppearance()
		{
		}

		internal GridlinesAppearance(ChartAppearance parent, String property, GridlinesType gridType) : base(parent, property)
		{
			this.gridType = gridType;
			if (gridType == GridlinesType.Major)
			{
				this.visible = DefaultConstants.DefaultAxisMajorGridLineVisible;
				this.color = DefaultConstants.DefaultAxisMajorGridLineColor;
				this.lineStyle = DefaultConstants.DefaultAxisMajorGridLineStyle.DrawStyle;
			}
			else // Minor
			{
				this.visible = DefaultConstants.DefaultAxisMinorGridLineVisible;
				this.color = DefaultConstants.DefaultAxisMinorGridLineColor;
				this.lineStyle = DefaultConstants.DefaultAxisMinorGridLineStyle.DrawStyle;
			}
			// Alpha is copied from the default colour's A channel and is kept apart from color
			// afterwards, so setting Color later does not change AlphaLevel.
			this.alpha = this.color.A;
		}
		[LocalizedDescription("SR_77")
		,NotifyParentProperty(true)
		]
		public bool Visible
		{
			get { return this.visible; }
			set 
			{
				this.visible = value;
				
                this.UpdateParentProperty();
			}
		}
		protected bool ShouldSerializeVisible()	
		{ 
			// Example: a Minor grid whose visible equals DefaultAxisMinorGridLineVisible gives
			// false, even if that value differs from the Major default.
			if (this.gridType == GridlinesType.Major)
				return this.visible != DefaultConstants.DefaultAxisMajorGridLineVisible; 
			else // Minor
				return this.visible != DefaultConstants.DefaultAxisMinorGridLineVisible;
		}
		public void ResetVisible() 
		{
			if (this.gridType == GridlinesType.Major)
				this.Visible = DefaultConstants.DefaultAxisMajorGridLineVisible; 
			else // Minor
				this.Visible = DefaultConstants.DefaultAxisMinorGridLineVisible;
		}

		[LocalizedDescription("SR_78")
		,NotifyParentProperty(true)
		,Editor(typeof(LineStyleEditor), typeof(UITypeEditor))
		]
		public LineDrawStyle DrawStyle
		{
			get { return this.lineStyle; }
			set 
			{
				this.lineStyle = value;
				
                this.UpdateParentProperty();
			}
		}
		protected bool ShouldSerializeDrawStyle()	
		{ 
			if (this.gridType == GridlinesType.Major)
				return this.lineStyle != DefaultConstants.DefaultAxisMajorGridLineStyle.DrawStyle; 
			else // Minor
				return this.lineStyle != DefaultConstants.DefaultAxisMinorGridLineStyle.DrawStyle;
		}
		public void ResetDrawStyle() 
		{
			if (this.gridType == GridlinesType.Major)
				this.DrawStyle = DefaultConstants.DefaultAxisMajorGridLineStyle.DrawStyle; 
			else 
				this.DrawStyle = DefaultConstants.DefaultAxisMinorGridLineStyle.DrawStyle; 
		}

		[LocalizedDescription("SR_79")
		,NotifyParentProperty(true)
		]
		public Color Color
		{
			get { return this.color; }
			set 
			{
				this.color = value;
				
                this.UpdateParentProperty();
			}
		}
		protected bool ShouldSerializeColor()	
		{ 
			if (this.gridType == GridlinesType.Major)
				return this.color != DefaultConstants.DefaultAxisMajorGridLineColor; 
			else // Minor
				return this.color != DefaultConstants.DefaultAxisMinorGridLineColor; 
		}
		public void ResetColor() 
		{
			if (this.gridType == GridlinesType.Major)
				this.Color = DefaultConstants.DefaultAxisMajorGridLineColor; 
			else // Minor
				this.Color = DefaultConstants.DefaultAxisMinorGridLineColor; 
		}

		[LocalizedDescription("SR_80")
		,NotifyParentProperty(true)
		,Editor(typeof(LineThicknessEditor), typeof(UITypeEditor))
		]
		public int Thickness
		{
			get { return this.thickness; }
			set 
			{
				// The bounds passed are 0 and DefaultLineLineThicknessMax, and the check runs
				// before the field is written.
				ValidatePropertyInt("Thickness", value, 0, DefaultConstants.DefaultLineLineThicknessMax);
				this.thickness = value;
				
                this.UpdateParentProperty();
			}
		}
		protected bool ShouldSerializeThickness()	{ return this.thickness != DefaultConstants.DefaultLineLineThickness; }
		public void ResetThickness() {this.Thickness = DefaultConstants.DefaultLineLineThickness; }

		[LocalizedDescription("SR_81")
		,NotifyParentProperty(true)
		,Editor(typeof(OpacityEditor), typeof(UITypeEditor))
		]
		public byte AlphaLevel
		{
			get { return this.alpha; }
			set 
			{
				this.alpha = value;
				
                this.UpdateParentProperty();
			}
		}
		/// <summary>
		/// Compared with the A channel of the default colour, which is the same value the
		/// constructor stores.
		/// </summary>
		protected bool ShouldSerializeAlphaLevel()	
		{ 
			if (this.gridType == GridlinesType.Major)
				return this.alpha != DefaultConstants.DefaultAxisMajorGridLineColor.A; 
			else // Minor 
				return this.alpha != DefaultConstants.DefaultAxisMinorGridLineColor.A; 
		}
		public void ResetAlphaLevel() 
		{
			if (this.gridType == GridlinesType.Major)
				this.AlphaLevel = DefaultConstants.DefaultAxisMajorGridLineColor.A; 
			else
				this.AlphaLevel = DefaultConstants.DefaultAxisMinorGridLineColor.A; 
		}

		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			// True when any of the five settings differs from the defaults for this grid type.
			return ShouldSerializeAlphaLevel() || ShouldSerializeColor() || ShouldSerializeDrawStyle() ||
				ShouldSerializeThickness() || ShouldSerializeVisible();    
		}

		public override string ToString()
		{
			// Gives "(Gridlines Visible)" or "(Gridlines Not Visible)"; this text is fixed rather
			// than taken from a resource string.
			string s = "(Gridlines " + (this.visible ? "" : "Not " ) +"Visible)";
			return s;
		}

		/// <summary>
		/// Internal, so only code in this assembly can pick Major or Minor through the internal
		/// constructor.
		/// </summary>
		internal enum GridlinesType
		{
			Major,
			Minor
		}
	}
}
