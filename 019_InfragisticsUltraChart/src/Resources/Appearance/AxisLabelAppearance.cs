using System;
using System.Drawing;
using System.ComponentModel;

using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Editor;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Summary description for AxisLabelAppearance.
	/// </summary>
	public class AxisLabelAppearance : AppearanceHelper
	{
		#region Member Variables
		/// <summary>
		/// Axis this labelling is being done to
		/// </summary>
		private AxisNumber							axisNumber;

		/// <summary>
		/// Style used to broadcast font and position information
		/// </summary>
		private LabelStyle							labelStyle;
		
		/// <summary>
		/// Identifies the format to use the label on the axis
		/// </summary>
		private AxisItemLabelFormat					itemFormat = 
			DefaultConstants.DefaultAxisLabelItemFormat;

		/// <summary>
		/// Identifies the format to use the label on the axis
		/// </summary>
		private AxisSeriesLabelFormat				seriesFormat = 
			DefaultConstants.DefaultAxisLabelSeriesFormat;

		/// <summary>
		/// Format string used to format the axis label.
		/// </summary>
		private string								itemFormatString = 
			DefaultConstants.DefaultAxisLabelFormatData;

		/// <summary>
		/// Format string used to format the axis label.
		/// </summary>
		private string								seriesFormatString = 
			DefaultConstants.DefaultAxisLabelFormatSeries;

		/// <summary>
		/// Indicates whether or not the axis label is visible
		/// </summary>
		private bool								visible = true;

		/// <summary>
		/// The font color of the axis label
		/// </summary>
		private Color								fontColor = Color.Black;
		#endregion

		#region Constructor
		/// <summary>
		/// Default Constructor
		/// </summary>
		public AxisLabelAppearance()
		{
			// Works on a copy so that changing this label's font, alignment or orientation does
			// not alter the shared default X label style.
			this.labelStyle = DefaultConstants.DefaultAxisXLabelStyle.Copy();
		}

		/// <summary>
		/// Constructor used to initialize the label for the given axis
		/// </summary>
		internal AxisLabelAppearance( ChartAppearance parent, string property, AxisNumber axisNumber ) : base(parent,property)
		{
			// The axis number is kept because the persistence rules for the item format string and
			// the orientation differ between the X axis and the other axes.
			this.axisNumber = axisNumber;
			if ( axisNumber == AxisNumber.X_Axis )
			{
				// Works on a copy of the shared default style, so setting Font, WrapText,
				// alignment, ClipText, Orientation or FontSizeBestFit on this label leaves the
				// default, and every other chart's labels, unchanged.
				this.labelStyle = DefaultConstants.DefaultAxisXLabelStyle.Copy();
				// The font colour is held in its own field, so it is read out of the style once at
				// construction and later changes to FontColor never reach the style.
				this.fontColor = DefaultConstants.DefaultAxisXLabelStyle.FontColor;
			}
			else if ( axisNumber == AxisNumber.Y_Axis )
			{
				this.labelStyle = DefaultConstants.DefaultAxisYLabelStyle.Copy();
				this.fontColor = DefaultConstants.DefaultAxisYLabelStyle.FontColor;
			}
			else
			{
				// Any axis number other than X or Y takes the Z defaults.
				this.labelStyle = DefaultConstants.DefaultAxisZLabelStyle.Copy();
				this.fontColor = DefaultConstants.DefaultAxisZLabelStyle.FontColor;
			}
		}

		/// <summary>
		/// Only the axis number changes here; the label style and font colour picked by the
		/// constructor stay as they were.
		/// </summary>
		internal void SetAxisNumber( AxisNumber axis )
		{
			this.axisNumber = axis;
		}
		#endregion

		#region Public Attributes
		/// <summary>
		/// Indicates whether or not the label is visible
		/// </summary>
		[LocalizedDescription("SR_19")]
		[NotifyParentProperty(true)]
		public bool Visible
		{
			get
			{
				return this.visible;
			}
			set
			{
				this.visible = value;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property Visible should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeVisible()
		{
			return ( this.visible != DefaultConstants.DefaultAxisLabelVisible );
		}

		/// <summary>
		/// Resets the Visible property
		/// </summary>
		public void ResetVisible()
		{
			this.Visible = DefaultConstants.DefaultAxisLabelVisible;
		}

		/// <summary>
		/// The format used for the item labels
		/// </summary>
		[LocalizedDescription("SR_20")]
		[NotifyParentProperty(true)]
		public AxisItemLabelFormat ItemFormat
		{
			get
			{
				return this.itemFormat;
			}

			set
			{
				this.itemFormat = value;
				// Custom keeps the string the user typed, and UseAxisItemLabels has no string of
				// its own, so for both of these the current format string is left alone.
				if ( this.itemFormat != AxisItemLabelFormat.Custom 
					&& this.itemFormat != AxisItemLabelFormat.UseAxisItemLabels )
					this.GenerateItemFormatString();
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property ItemFormat should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeItemFormat()
		{
			// ItemFormat is never persisted on its own; ItemFormatString carries the state, and
			// assigning that string switches the format to Custom again when it is loaded.
			return false;
		}

		/// <summary>
		/// Resets the ItemFormat property
		/// </summary>
		public void ResetItemFormat()
		{
			this.ItemFormat = DefaultConstants.DefaultAxisLabelItemFormat;
		}

		/// <summary>
		/// Format string used for the item labels
		/// </summary>
		[LocalizedDescription("SR_21")]
		[NotifyParentProperty(true)]
		public string ItemFormatString
		{
			get
			{
				return this.itemFormatString;
			}

			set
			{
				this.itemFormatString = value;
				// Setting a string always marks the format as Custom, so a later assignment to
				// ItemFormat is needed to get a generated string back.
				this.itemFormat = AxisItemLabelFormat.Custom;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property FormatString should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeItemFormatString()
		{
			// The X axis is measured against the set format and every other axis against the data
			// format, because the defaults the constructor picks differ by axis.
			if(this.axisNumber == AxisNumber.X_Axis)
				return this.itemFormatString != DefaultConstants.DefaultAxisLabelFormatSet;
			else
				return this.itemFormatString != DefaultConstants.DefaultAxisLabelFormatData;
		}

		/// <summary>
		/// Resets the ItemFormat property
		/// </summary>
		public void ResetFormatString()
		{
			// The reset goes through ItemFormat, so the string is regenerated from the default
			// format instead of being assigned directly.
			this.ResetItemFormat();
		}

		/// <summary>
		/// The format used for the series labels
		/// </summary>
		[LocalizedDescription("SR_22")]
		[NotifyParentProperty(true)]
		public AxisSeriesLabelFormat SeriesFormat
		{
			get
			{
				return this.seriesFormat;
			}

			set
			{
				this.seriesFormat = value;
				// Any format other than Custom replaces the series string with the one for that
				// format; Custom leaves the user's string in place.
				if ( this.seriesFormat != AxisSeriesLabelFormat.Custom )
					this.GenerateSeriesFormatString();
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property SeriesFormat should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeSeriesFormat()
		{
			// SeriesFormat is not persisted; assigning SeriesFormatString on load switches the
			// format back to Custom.
			return false;
		}

		/// <summary>
		/// Resets the SeriesFormat property
		/// </summary>
		public void ResetSeriesFormat()
		{
			this.SeriesFormat = DefaultConstants.DefaultAxisLabelSeriesFormat;
		}

		/// <summary>
		/// Format string used for the series labels
		/// </summary>
		[LocalizedDescription("SR_23")]
		[NotifyParentProperty(true)]
		public string SeriesFormatString
		{
			get
			{
				return this.seriesFormatString;
			}

			set
			{
				this.seriesFormatString = value;
				// Assigning the string always forces the Custom format, so the text stays exactly
				// as given.
				this.seriesFormat = AxisSeriesLabelFormat.Custom;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property SeriesFormatString should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeSeriesFormatString()
		{
			return this.seriesFormatString != DefaultConstants.DefaultAxisLabelFormatSeries;
		}

		/// <summary>
		/// Resets the SeriesFormatString property
		/// </summary>
		public void ResetSeriesFormatString()
		{
			this.ResetSeriesFormat();
		}

		/// <summary>
		/// Font to be used for the axis label.
		/// </summary>
		[LocalizedDescription("SR_24")]
		[NotifyParentProperty(true)]		
		public Font Font
		{
			get
			{
				return labelStyle.Font;
			}
			set
			{
				labelStyle.Font = value;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property Font should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeFont()
		{
			// An exception is raised here if the style's font is null.
			return !labelStyle.Font.Equals( DefaultConstants.DefaultAxisLabelFont );
		}

		/// <summary>
		/// Resets the Font property
		/// </summary>
		public void ResetFont()
		{
			this.Font = DefaultConstants.DefaultAxisLabelFont;
		}

		/// <summary>
		/// The color of the text font
		/// </summary>
		[LocalizedDescription("SR_25")]
		[NotifyParentProperty(true)]
		public System.Drawing.Color FontColor
		{
			get 
			{ 
				return this.fontColor; 
			}
			set
			{
				this.fontColor = value;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the FontColor needs to be serialized
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeFontColor() 
		{ 
			// The check and the reset compare against the title font colour default, not the axis
			// colour that the constructor takes from the label style.
			return this.fontColor != DefaultConstants.DefaultTitleFontColor; 
		}

		/// <summary>
		/// Resets the FontColor property
		/// </summary>
		public void ResetFontColor()
		{
			this.FontColor = DefaultConstants.DefaultTitleFontColor; 
		}
		
		
		/// <summary>
		/// Specifies that the text should wrap in the labels
		/// </summary>
		[LocalizedDescription("SR_26")]
		[NotifyParentProperty(true)]
		[EditorBrowsable(EditorBrowsableState.Never)]
		[Browsable( false )]
		public bool WrapText
		{
			get
			{
				return this.labelStyle.WrapText;
			}
			set
			{
				this.labelStyle.WrapText = value;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property WrapText should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeWrapText()
		{
			// WrapText, the two alignments, ClipText and FontSizeBestFit are hidden from the
			// designer and never persisted, so their values only last while the program runs.
			return false;
		}

		/// <summary>
		/// Resets the WrapText property
		/// </summary>
		public void ResetWrapText()
		{
			this.WrapText = false; 
		}

		/// <summary>
		/// Horizontal alignment of the label text within the label region.
		/// </summary>
		[LocalizedDescription("SR_27")]
		[NotifyParentProperty(true)]
		[EditorBrowsable(EditorBrowsableState.Never)]
		[Browsable( false )]
		public StringAlignment HorizontalAlign
		{
			get
			{
				return this.labelStyle.HorizontalAlign;
			}
			set
			{
				this.labelStyle.HorizontalAlign = value;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property HorizontalAlign needs to be serialized
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeHorizontalAlign()
		{
			return false;
		}

		/// <summary>
		/// Resets the HorizontalAlign property
		/// </summary>
		public void ResetHorizontalAlign()
		{
		}

		/// <summary>
		/// Vertical alignment of the label text within the label region.
		/// </summary>
		[LocalizedDescription("SR_28")]
		[NotifyParentProperty(true)]
		[EditorBrowsable(EditorBrowsableState.Never)]
		[Browsable( false )]
		public StringAlignment VerticalAlign
		{
			get
			{
				return this.labelStyle.VerticalAlign;
			}
			set
			{
				this.labelStyle.VerticalAlign = value;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property VerticalAlign needs to be serialized
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeVerticalAlign()
		{
			return false;
		}

		/// <summary>
		/// Resets the VerticalAlign property
		/// </summary>
		public void ResetVerticalAlign()
		{
		}
	
		
		/// <summary>
		/// Specifies that the label should be clipped to the available space in the label area.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		[LocalizedDescription("SR_29")]
		[Browsable( false )]
		[NotifyParentProperty(true)]
		public bool ClipText
		{
			get
			{
				return this.labelStyle.ClipText;
			}
			set
			{
				this.labelStyle.ClipText = value;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property ClipText needs to be serialized
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeClipText()
		{
			return false;
		}

		/// <summary>
		/// Resets the ClipText property
		/// </summary>
		public void ResetClipText()
		{
		}
			

		/// <summary>
		/// Determines the orientation of the axis item labels
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_30")]
		public TextOrientation Orientation
		{
			get
			{
				return this.labelStyle.Orientation;
			}
			set
			{
				this.labelStyle.Orientation = value;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property Orientation should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeOrientation()
		{
			// Orientation is persisted only for the X axis and only when it is not
			// VerticalLeftFacing; changes on the Y or Z axis are not saved.
			return this.axisNumber == AxisNumber.X_Axis
				&& this.labelStyle.Orientation != TextOrientation.VerticalLeftFacing;
		}

		/// <summary>
		/// Resets the Orientation property
		/// </summary>
		public void ResetOrientation()
		{
		}

		
		/// <summary>
		/// Specifies that the font size should adjust to fit the label
		/// </summary>
		[LocalizedDescription("SR_31")]
		[Browsable( false )]
		[NotifyParentProperty(true)]
		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool FontSizeBestFit
		{
			get
			{
				return this.labelStyle.FontSizeBestFit;
			}
			set
			{
				this.labelStyle.FontSizeBestFit = value;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Determines if the property FontSizeBestFit needs to be serialized
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeFontSizeBestFit()
		{
			return false;
		}

		/// <summary>
		/// Resets the FontSizeBestFit property
		/// </summary>
		public void ResetFontSizeBestFit()
		{
		}


		#endregion

		#region Auxillary Functions
		/// <summary>
		/// Generates the item format string
		/// </summary>
		protected void GenerateItemFormatString()
		{
			switch( this.itemFormat )
			{
				// Custom, UseAxisItemLabels and any value with no case here leave the format
				// string unchanged.
				default:
					return;
				case AxisItemLabelFormat.ItemLabel:
					this.itemFormatString = DefaultConstants.DefaultAxisLabelFormatItem;
					break;
				case AxisItemLabelFormat.DataValue:
					this.itemFormatString = DefaultConstants.DefaultAxisLabelFormatData;
					break;
				case AxisItemLabelFormat.LabelAndData:
					this.itemFormatString = DefaultConstants.DefaultAxisLabelFormatItemData;
					break;
				case AxisItemLabelFormat.None:
					// None produces an empty string, so no item text is shown.
					this.itemFormatString = "";
					break;
			}
		}

		/// <summary>
		/// Generates the series format string
		/// </summary>
		protected void GenerateSeriesFormatString()
		{
			switch( this.seriesFormat )
			{
				default:
					return;
				case AxisSeriesLabelFormat.SeriesLabel:
					this.seriesFormatString = DefaultConstants.DefaultAxisLabelFormatSeries;
					break;
				case AxisSeriesLabelFormat.None:
					// None empties the series string; any other value falls through to the default
					// case and changes nothing.
					this.seriesFormatString = "";
					break;
			}
		}

		#endregion
		

		/// <summary>
		/// Determines if one of the properties warrants serialization
		/// </summary>
		/// <returns></returns>
		[EditorBrowsable( EditorBrowsableState.Never )]
		public bool ShouldSerialize()
		{
			// The overall test is true when any single member needs saving; the item and series
			// formats always return false and add nothing to it.
			return ShouldSerializeClipText()
				|| ShouldSerializeFont()
				|| ShouldSerializeFontColor()
				|| ShouldSerializeFontSizeBestFit()
				|| ShouldSerializeHorizontalAlign()
				|| ShouldSerializeItemFormat()
				|| ShouldSerializeItemFormatString()
				|| ShouldSerializeOrientation()
				|| ShouldSerializeSeriesFormat()
				|| ShouldSerializeSeriesFormatString()
				|| ShouldSerializeVerticalAlign()
				|| ShouldSerializeVisible()
				|| ShouldSerializeWrapText();
		}

		/// <summary>
		/// Override of the built in ToString to display a decent description
		/// for the inidicated AxisLabel
		/// </summary>
		/// <returns>String</returns>
		public override string ToString()
		{
			// A hidden label shows a fixed resource string in the designer; otherwise the item
			// format string is displayed.
			if ( this.visible == false )
				return SR.GetString("SR_18");
			else
				return this.ItemFormatString;
		}
	}
}
