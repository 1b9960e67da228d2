#region Using directives

using Infragistics.UltraChart.Resources.Editor;
using Infragistics.UltraChart.Shared.Styles;
using System;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.Drawing;
using System.Drawing.Design;
using System.Drawing.Drawing2D;
using System.Windows.Forms.Design;

#endregion


namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// The LegendAppearance class holds information concerning the appearance and display of the legend and its contents.
	/// </summary>
	public class LegendAppearance : ChartAppearance
	{
		/// <summary>
		/// Owned settings object for the legend's inner white space. Both constructors create it,
		/// so it is never null after construction unless a caller assigns null to Margins.
		/// </summary>
		private MarginsAppearance marginsAppearance;

		/// <summary>
		/// Constructor for a LegendAppearance.
		/// </summary>
		public LegendAppearance()
		{
			// MarginsAppearance copies the default Margins into a new instance. Later edits to
			// this legend's margins therefore leave the shared DefaultLegendMargins untouched.
			this.marginsAppearance = new MarginsAppearance( this, "Margins", DefaultConstants.DefaultLegendMargins );
		}

		/// <summary>
		/// Constructor for a LegendAppearance.
		/// </summary>
		public LegendAppearance( IChartComponent component ) : base( component )
		{
			// Same setup as the parameterless constructor. Keep the two in step so a legend built
			// either way starts with the same margins and the same parent link.
			this.marginsAppearance = new MarginsAppearance( this, "Margins", DefaultConstants.DefaultLegendMargins );
		}

		/// <summary>
		/// Gets or sets whether the legend is visible.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_84")]
		public bool Visible { get { return this.visible; } 
			// Visible, Location and SpanPercentage pass true as the first UpdateAll argument,
			// while the purely visual properties below pass false. Keep that split when adding a
			// property that changes how much room the legend takes.
			set { this.visible = value; UpdateAll(true, true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeVisible() 
		{ 
			// Each ShouldSerialize method compares against the same constant its Reset method
			// restores. The designer and markup then omit a value exactly when Reset would produce
			// it.
			return this.Visible != DefaultConstants.DefaultLegendVisible;
		}
		/// <summary>
		/// Resets the Legend's visibility.
		/// </summary>
		public void ResetVisible() 
		{ 
			this.Visible = DefaultConstants.DefaultLegendVisible;
		}

		/// <summary>
		/// Gets or sets where the legend is located on the chart.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_85")]
		public LegendLocation Location { get { return this.location; } 
			set { this.location = value; UpdateAll(true, true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeLocation() 
		{ 
			return this.Location != DefaultConstants.DefaultLegendLocation;
		}
		/// <summary>
		/// Resets the location of the Legend.
		/// </summary>
		public void ResetLocation() 
		{ 
			this.Location = DefaultConstants.DefaultLegendLocation;
		}

		/// <summary>
		/// Gets or sets the percentage of the space on the chart that the legend should occupy if placed at the right, left, top or bottom of the chart.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_86")]
		public int SpanPercentage { get { return this.widthOrHeightPercentage; } 
			// The value is validated against 0 to 100 before the field is written. For example, 20
			// gives the legend a fifth of the chart's width or height when docked at an edge.
			set { ValidatePropertyInt( "SpanPercentage", value, 0, 100); this.widthOrHeightPercentage = value; UpdateAll(true, true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeSpanPercentage() 
		{ 
			return this.SpanPercentage != DefaultConstants.DefaultLegendSpanPercent;
		}
		/// <summary>
		/// Resets the span percentage of the legend.
		/// </summary>
		public void ResetSpanPercentage() 
		{ 
			this.SpanPercentage = DefaultConstants.DefaultLegendSpanPercent;
		}

		/// <summary>
		/// Gets or sets the font to display the legend item labels in.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_87")]
		public Font Font { get { return this.fontStyle; } 
			set { this.fontStyle = value; UpdateAll(false, true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeFont() 
		{ 
			// Font is a reference type, so equality goes through Equals rather than ==. A null
			// Font would throw here.
			return !(this.Font.Equals(DefaultConstants.DefaultLegendTextFont));
		}
		/// <summary>
		/// Resets the font of the legend.
		/// </summary>
		public void ResetFont() 
		{ 
			this.Font = DefaultConstants.DefaultLegendTextFont;
		}

		/// <summary>
		/// Gets or sets the color to draw the text of the legend.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_88")]
		public Color FontColor { get { return this.fontColor; } 
			set { this.fontColor = value; UpdateAll(false, true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeFontColor() 
		{ 
			return this.FontColor != DefaultConstants.DefaultLegendTextColor;
		}
		/// <summary>
		/// Resets the fontcolor of the legend.
		/// </summary>
		public void ResetFontColor() 
		{ 
			this.FontColor = DefaultConstants.DefaultLegendTextColor;
		}

		/// <summary>
		/// Gets or sets the color to fill behind the Legend.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_89")]
		public Color BackgroundColor { get { return this.backgroundColor; } 
			set { this.backgroundColor = value; UpdateAll(false, true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeBackgroundColor() 
		{ 
			return this.BackgroundColor != DefaultConstants.DefaultLegendBackgroundColor;
		}
		/// <summary>
		/// Resets the backgroundcolor of the legend.
		/// </summary>
		public void ResetBackgroundColor() 
		{ 
			this.BackgroundColor = DefaultConstants.DefaultLegendBackgroundColor;
		}

		/// <summary>
		/// Gets or sets the thickness the border of the Legend in pixels.
		/// </summary>
		[Editor(typeof(LineThicknessEditor), typeof(UITypeEditor))]
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_90")]
		public int BorderThickness { get { return this.borderThickness; } 
			// The upper bound is the shared line-thickness maximum, so the border can never be
			// thicker than the limit the line editor allows.
			set { ValidatePropertyInt( "BorderThickness", value, 0, DefaultConstants.DefaultLineLineThicknessMax); this.borderThickness = value; UpdateAll(false, true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeBorderThickness() 
		{ 
			return this.BorderThickness != DefaultConstants.DefaultLegendBorderThickness;
		}
		/// <summary>
		/// Resets the border thickness of the legend.
		/// </summary>
		public void ResetBorderThickness() 
		{ 
			this.BorderThickness = DefaultConstants.DefaultLegendBorderThickness;
		}

		/// <summary>
		/// Gets or sets the color of the border of the Legend.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_91")]
		public Color BorderColor { get { return this.borderColor; } 
			set { this.borderColor = value; UpdateAll(false, true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeBorderColor() 
		{ 
			return this.BorderColor != DefaultConstants.DefaultLegendBorderColor;
		}
		/// <summary>
		/// Resets the border color of the legend.
		/// </summary>
		public void ResetBorderColor() 
		{ 
			this.BorderColor = DefaultConstants.DefaultLegendBorderColor;
		}

		/// <summary>
		/// Gets or sets the Margin appearance of the legend.
		/// </summary>
		[NotifyParentProperty(true)]
		[TypeConverter(typeof(ExpandableObjectConverter))]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[LocalizedDescription("SR_92")]
		public MarginsAppearance Margins
		{
			get{ return this.marginsAppearance; }
			// The getter hands out the live object, so edits through it change this legend
			// directly.
			set
			{
				// The new object is re-parented under the "Margins" name so that its own setters
				// notify this legend. Assigning null throws on the next line.
				this.marginsAppearance = value;
				this.marginsAppearance.SetParentAppearance( this );
				this.marginsAppearance.SetParentProperty("Margins");
				UpdateAll(false, true);
			}
		}
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeMargins()
		{
			// The four sides are compared one by one because the object itself is never the
			// default instance. A legend holding equal values therefore counts as default.
			return !( this.marginsAppearance.Top == DefaultConstants.DefaultLegendMargins.Top &&
				this.marginsAppearance.Left == DefaultConstants.DefaultLegendMargins.Left &&
				this.marginsAppearance.Right == DefaultConstants.DefaultLegendMargins.Right &&
				this.marginsAppearance.Bottom == DefaultConstants.DefaultLegendMargins.Bottom );
		}

		/// <summary>
		/// Gets or sets the LineDrawStyle used to draw the Legend's border.
		/// </summary>
		[Editor(typeof(LineStyleEditor), typeof(UITypeEditor))]
		[LocalizedDescription("SR_93")]
		[NotifyParentProperty(true)]
		public LineDrawStyle BorderStyle { get { return this.drawStyle; } 
			set { this.drawStyle = value; UpdateAll(false, true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeBorderStyle() 
		{ 
			return this.BorderStyle != DefaultConstants.DefaultLegendDrawStyle;
		}
		/// <summary>
		/// Resets the border style of the legend.
		/// </summary>
		public void ResetBorderStyle() 
		{ 
			this.BorderStyle = DefaultConstants.DefaultLegendDrawStyle;
		}

		/// <summary>
		/// Gets or sets the Alpha blending level applied to the Legend's BackgroundColor.  Setting to 255 makes the color fully opaque and 0 makes it completely transparent.
		/// </summary>
		[NotifyParentProperty(true)]
		[Editor(typeof(OpacityEditor), typeof(UITypeEditor))]
		[LocalizedDescription("SR_67")]
		public byte AlphaLevel { get { return this.alpha; } 
			// The value is a byte, so the type itself limits it to 0 to 255 and no range check is
			// needed.
			set { this.alpha = value; UpdateAll(false, true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeAlphaLevel() 
		{ 
			return this.alpha != DefaultConstants.DefaultColorAlpha;
		}
		/// <summary>
		/// Resets the alpha level of the legend.
		/// </summary>
		public void ResetAlphaLevel() 
		{ 
			this.AlphaLevel = DefaultConstants.DefaultColorAlpha;
		}

		/// <summary>
		/// Used as the collapsed text in a property grid. It shows the location name while the
		/// legend is visible, and otherwise the localized string SR_18.
		/// </summary>
		public override string ToString()
		{
			string s = "";
			s += this.visible ? ((LegendLocation)this.Location).ToString() : SR.GetString("SR_18");
			return s;
		}
		
		/// <summary>
		/// Gets or sets the legend label format string.
		/// </summary>
		[LocalizedDescription("SR_94")]
		[NotifyParentProperty(true)]
		public string FormatString { get { return this.formatString; } 
			set { this.formatString = value; UpdateAll(false, true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeFormatString() 
		{ 
			// String comparison in C# is by value, so an equal string built at run time still
			// counts as default.
			return this.formatString != DefaultConstants.DefaultLegendFormatString;
		}

		/// <summary>
		/// Resets the format string.
		/// </summary>
		public void ResetFormatString() 
		{ 
			this.FormatString = DefaultConstants.DefaultLegendFormatString;
		}


		/// <summary>
		/// Every field starts from a value its ShouldSerialize method compares against, so a fresh
		/// legend reports nothing to save.
		/// </summary>
		private LegendLocation location				= LegendLocation.Right;
		private Font fontStyle						= DefaultConstants.DefaultLegendTextFont;
		private Color fontColor						= DefaultConstants.DefaultLegendTextColor;
		private int widthOrHeightPercentage			= DefaultConstants.DefaultLegendSpanPercent;
		private Color backgroundColor				= DefaultConstants.DefaultLegendBackgroundColor;
		private Color borderColor					= DefaultConstants.DefaultLegendBorderColor;
		private int borderThickness					= DefaultConstants.DefaultLegendBorderThickness;
		private LineDrawStyle drawStyle				= DefaultConstants.DefaultLegendDrawStyle;
		private bool visible						= DefaultConstants.DefaultLegendVisible;
		private byte alpha							= DefaultConstants.DefaultColorAlpha;
		private string formatString					= DefaultConstants.DefaultLegendFormatString;

		/// <summary>
		/// Returns true if any of the property should be serialized.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			// Aggregate test that a parent can use to decide whether to write this object at all.
			// It stops at the first property that differs.
			return this.ShouldSerializeAlphaLevel() ||
				this.ShouldSerializeBackgroundColor() ||
				this.ShouldSerializeBorderColor() ||
				this.ShouldSerializeBorderStyle() ||
				this.ShouldSerializeBorderThickness() ||
				this.ShouldSerializeFont() ||
				this.ShouldSerializeFontColor() ||
				this.ShouldSerializeFormatString() ||
				this.ShouldSerializeLocation() ||
				this.ShouldSerializeMargins() ||
				this.ShouldSerializeSpanPercentage() ||
				this.ShouldSerializeVisible();
		}
	}
}
