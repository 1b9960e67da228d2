using System;
using System.Drawing;
using System.Drawing.Design;
using System.ComponentModel;
using Infragistics.UltraChart.Shared.Events;
using Infragistics.UltraChart.Shared;
using Infragistics.UltraChart.Shared.Serializers;
using Infragistics.UltraChart.Shared.Styles;


namespace Infragistics.UltraChart.Resources.Appearance
{

	/// <summary>
	/// Class used for specifying the appearance properties of a chart's 
	/// Header, Footer, or Title for any visible axis.
	/// </summary>
	[Serializable()]
	public class TitleAppearance : ChartAppearance
	{

		#region Private Data

		private string text;

		private LabelStyle label ;
		private TitleLocation titlePanel;
		private MarginsAppearance marginsAppearance;
		/// <summary>
		/// Owned by this instance; the MarginsAppearance built in either constructor wraps this
		/// same object.
		/// </summary>
		private	Margins			margins	= new Margins( DefaultConstants.DefaultTitleMargins );
		/// <summary>
		/// -1 is only a placeholder; SetupDefaults always replaces it with the extent for the
		/// current location.
		/// </summary>
		private int widthOrHeight = -1;
		private bool visible = false;
		/// <summary>
		/// The default is Bottom for the parameterless constructor; the other constructor
		/// overwrites it with the location it is given.
		/// </summary>
		private TitleLocation titlePanelDefault = TitleLocation.Bottom;
		
		#endregion
			
		#region Constructors
        
		public TitleAppearance() 
		{
			// titlePanel has not been set here, so it holds the enum's default value, and
			// SetupDefaults picks its text, extent and orientation from that value rather than
			// from titlePanelDefault.
			this.marginsAppearance = new MarginsAppearance( this, "Margins", margins );
			SetupDefaults();
		}

        public TitleAppearance(IChartComponent component, TitleLocation location)
			: base(component)
		{

			// The original location is kept so that the Location property
			// can be reset and its serialization be decided.
			//
			this.titlePanel = location;
			// Later changes to Location leave this copy alone, so ResetLocation and
			// ShouldSerializeLocation always compare against the location given at construction.
			this.titlePanelDefault = location;

			this.marginsAppearance = new MarginsAppearance( this, "Margins", margins );
    
			// Must run after titlePanel is assigned, because the switch in SetupDefaults reads it
			// to choose the per-location defaults.
			SetupDefaults(); 
		}

		#endregion
        
		#region Private Vars

		private void SetupDefaults()
		{
			// A new LabelStyle is created each time, so the label state always starts from its own
			// defaults before the location-specific values are applied.
			label = new LabelStyle();
			label.FontColor = DefaultConstants.DefaultTitleFontColor;
            
			switch (titlePanel)
			{
				case TitleLocation.Top :
				{
					// The shared default font is cloned so that disposing or changing this title's
					// font cannot affect the shared default or other titles.
					label.Font = (Font)DefaultConstants.DefaultTitleFont.Clone();                    
					text = SR.GetString("SR_182");
					widthOrHeight = DefaultConstants.DefaultTopTitleHeight;
					visible = DefaultConstants.DefaultTopTitleVisible;
					label.Orientation = DefaultConstants.DefaultTopTitleOrientation;
					break;
				}
				case TitleLocation.Left :
				{
					label.Font = (Font)DefaultConstants.DefaultTitleFont.Clone();                    
					text = SR.GetString("SR_183");
					widthOrHeight = DefaultConstants.DefaultLeftTitleWidth;
					visible = DefaultConstants.DefaultLeftTitleVisible;
					label.Orientation = DefaultConstants.DefaultLeftTitleOrientation;
					break;
				}
				case TitleLocation.Right :
				{
					label.Font = (Font)DefaultConstants.DefaultTitleFont.Clone();                    
					text = SR.GetString("SR_184");
					widthOrHeight = DefaultConstants.DefaultRightTitleWidth;
					visible = DefaultConstants.DefaultRightTitleVisible;
					label.Orientation = DefaultConstants.DefaultRightTitleOrientation;
					
					break;
				}
				case TitleLocation.Bottom :
				{
					// Only the Bottom location uses the footer font and far horizontal alignment;
					// ShouldSerializeFont and ShouldSerializeHorizontalAlign check for the same
					// pair.
					label.Font = (Font)DefaultConstants.DefaultTitleFontFooter.Clone();
					text = SR.GetString("SR_185");					
					widthOrHeight = DefaultConstants.DefaultBottomTitleHeight;					
					visible = DefaultConstants.DefaultBottomTitleVisible;
					label.Orientation = DefaultConstants.DefaultBottomTitleOrientation;
					label.HorizontalAlign = StringAlignment.Far;

					break;
				}
			}
            
		}


		/// <summary>
		/// Sets the location (used exclusively Designer)
		/// </summary>
		/// <param name="location"></param>
		public void SetTitleLocation(TitleLocation location)
		{
			// Only the orientation follows the new location; text, extent, font and visibility
			// keep their current values. Top and Bottom leave the orientation unchanged.
			this.titlePanel = location;
			if (location == TitleLocation.Right)
				label.Orientation = DefaultConstants.DefaultRightTitleOrientation;
			else if (location == TitleLocation.Left)
				label.Orientation = DefaultConstants.DefaultLeftTitleOrientation;
		}
		#endregion

		#region Extent
		/// <summary>
		/// Specifies the width (left y axis title) or height (bottom and top title panels) 
		/// of the title appearance in pixels.
		/// </summary>		
		[LocalizedDescription("SR_133"), NotifyParentProperty(true)]
		public int Extent
		{
			get 
			{
				return this.widthOrHeight; 
			}
			set 
			{
				// Values outside 0 through DefaultTitleExtentMax are passed to ValidatePropertyInt
				// before the field is written.
				ValidatePropertyInt("Extent", value, 0, DefaultConstants.DefaultTitleExtentMax);
				this.widthOrHeight = value;
				// Extent changes the layout, so the first argument is true here, while text and
				// style setters pass false.
				UpdateAll(true, true);																			
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeExtent()
		{
			// Defaults are looked up from the current titlePanel, not titlePanelDefault, so after
			// a Location change the comparison uses the new location's default. This must stay the
			// same as the switch in ResetExtent.
			int widthOrHeight = 0;
			switch (titlePanel)
			{
				case TitleLocation.Top :
					widthOrHeight = DefaultConstants.DefaultTopTitleHeight;
					break;
				case TitleLocation.Left :
					widthOrHeight = DefaultConstants.DefaultLeftTitleWidth;
					break;
				case TitleLocation.Right :
					widthOrHeight = DefaultConstants.DefaultRightTitleWidth;
					break;
				case TitleLocation.Bottom :
					widthOrHeight = DefaultConstants.DefaultBottomTitleHeight;
					break;                
			}			
			return Extent != widthOrHeight;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetExtent()
		{
			int widthOrHeight = 0;
			switch (titlePanel)
			{
				case TitleLocation.Top :
					widthOrHeight = DefaultConstants.DefaultTopTitleHeight;
					break;
				case TitleLocation.Left :
					widthOrHeight = DefaultConstants.DefaultLeftTitleWidth;
					break;
				case TitleLocation.Right :
					widthOrHeight = DefaultConstants.DefaultRightTitleWidth;
					break;
				case TitleLocation.Bottom :
					widthOrHeight = DefaultConstants.DefaultBottomTitleHeight;
					break;                
			}			
			// Resetting goes through the property setter, so the value is validated and UpdateAll
			// is called, as it is for any other assignment.
			Extent = widthOrHeight;			
		}


		#endregion

		#region Visible
		/// <summary>
		/// Determines whether the corresponding view is Visible. If set to false then this 
		/// view will not have any headers/footers/titles
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_134")]
		public bool Visible
		{
			get { return this.visible; } 
			set 
			{                 
				this.visible = value;
				UpdateAll(true, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeVisible()
		{
			// Locations outside the four cases fall back to false. This switch must stay the same
			// as the one in ResetVisible.
			bool visible = false;
			switch (titlePanel)
			{
				case TitleLocation.Top :
					visible = DefaultConstants.DefaultTopTitleVisible;
					break;
				case TitleLocation.Left :
					visible = DefaultConstants.DefaultLeftTitleVisible;
					break;
				case TitleLocation.Right :
					visible = DefaultConstants.DefaultRightTitleVisible;
					break;
				case TitleLocation.Bottom :
					visible = DefaultConstants.DefaultBottomTitleVisible;
					break;                
			}			
			return Visible != visible;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetVisible()
		{
			bool visible = false;
			switch (titlePanel)
			{
				case TitleLocation.Top :
					visible = DefaultConstants.DefaultTopTitleVisible;
					break;
				case TitleLocation.Left :
					visible = DefaultConstants.DefaultLeftTitleVisible;
					break;
				case TitleLocation.Right :
					visible = DefaultConstants.DefaultRightTitleVisible;
					break;
				case TitleLocation.Bottom :
					visible = DefaultConstants.DefaultBottomTitleVisible;
					break;                
			}			
			Visible = visible;
		}
		#endregion

		#region Text
        
		/// <summary>
		/// The text appearing in the axis' Title, Header, or Footer.
		/// </summary>
		
		[NotifyParentProperty(true),
        LocalizedDescription("SR_135")]
		public string Text
		{
			get { return text; } 
			set 
			{ 
				text = value;
				UpdateAll(false, true);																		
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeText()
		{
			// The defaults are localized resource strings, so the comparison depends on the
			// culture at the time it runs. Locations not handled compare against the empty string.
			string text = "";
			switch (titlePanel)
			{
				case TitleLocation.Top :
					text = SR.GetString("SR_182");
					break;
				case TitleLocation.Left :
					text =SR.GetString("SR_183");
					break;
				case TitleLocation.Right :
					text = SR.GetString("SR_184");
					break;
				case TitleLocation.Bottom :
					text = SR.GetString("SR_185");
					break;                
			}			
			// A null Text is not equal to any default, so a null value is reported as changed.
			return this.Text != text;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetText()
		{
			//Reset to correct default text
			string text = "";
			switch (titlePanel)
			{
				case TitleLocation.Top :
					text = SR.GetString("SR_182");
					break;
				case TitleLocation.Left :
					text =SR.GetString("SR_183");
					break;
				case TitleLocation.Right :
					text = SR.GetString("SR_184");
					break;
				case TitleLocation.Bottom :
					text = SR.GetString("SR_185");
					break;                
			}			
			Text = text;
		}
		#endregion

		#region Margins 		
		/// <summary>
		/// The amount of space appearing inside and around the outer edges of the title.
		/// </summary>				
		[NotifyParentProperty(true), 
		TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter)),	
		DesignerSerializationVisibility(DesignerSerializationVisibility.Content),
        LocalizedDescription("SR_136")]
		public MarginsAppearance Margins
		{
			get { return marginsAppearance; } 
			set 
			{ 
				// The new object is re-parented to this title so that its change notifications
				// refer to the Margins property. A null value is not checked before the calls that
				// follow.
				this.marginsAppearance = value; 
				marginsAppearance.SetParentAppearance(this);
				marginsAppearance.SetParentProperty("Margins");
				UpdateAll(true, true);																			
			}
		}
		#endregion

		#region Font
		/// <summary>
		/// Gets or sets the font of the text for the Text appearance object. This is a Font object.
		/// </summary>		
		[LocalizedDescription("SR_137"), NotifyParentProperty(true)]
		public Font Font
		{
			get { return label.Font; } 
			set 
			{
				label.Font = value; 

				UpdateAll(false, true);																			
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeFont()
		{
			// Font defaults depend on titlePanelDefault, while Extent, Visible and Text defaults
			// depend on the current titlePanel. Font.Equals compares by value, so a clone of the
			// default counts as unchanged.
			if (titlePanelDefault == TitleLocation.Bottom)
				return !this.Font.Equals( DefaultConstants.DefaultTitleFontFooter );
			else
				return !this.Font.Equals( DefaultConstants.DefaultTitleFont );
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetFont()
		{
			if (titlePanelDefault == TitleLocation.Bottom)
				Font = DefaultConstants.DefaultTitleFontFooter;
			else
				Font = DefaultConstants.DefaultTitleFont;
		}
		#endregion

		#region FontColor
		/// <summary>
		/// Gets or sets the font color of the text.
		/// </summary>
        
		[	LocalizedDescription("SR_138"),NotifyParentProperty(true)]
		public  System.Drawing.Color FontColor
		{
			get { return label.FontColor; } 
			set 
			{                 
				label.FontColor = value;
				UpdateAll(false, true);																			
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeFontColor()
		{
			return FontColor != DefaultConstants.DefaultTitleFontColor;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetFontColor()
		{
			FontColor = DefaultConstants.DefaultTitleFontColor;
		}
		#endregion
        
		#region WrapText
		/// <summary>
		/// Gets or sets a value indicating whether the text wraps at the bounds of the text rectangle.
		/// </summary>
		/// <value>true if the text is wrapped at the bounds of the bounding rectangle; otherwise false.</value>
		[NotifyParentProperty(true),
        LocalizedDescription("SR_139")]
		public bool WrapText
		{
			get { return label.WrapText; } 
			set { 
				label.WrapText = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeWrapText()
		{            
			return WrapText != DefaultConstants.DefaultTextWrapText;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetWrapText()
		{
			WrapText = DefaultConstants.DefaultTextWrapText;
		}
		#endregion        

		#region HorizontalAlign
		/// <summary>
		/// Gets or sets the horizontal alignment of a string of text relative to its layout rectangle.
		/// </summary>
		/// <value>A StringAlignment object that specifies how the string is aligned.</value>
        [LocalizedDescription("SR_140"), NotifyParentProperty(true)]
		public StringAlignment HorizontalAlign
		{
			get { return label.HorizontalAlign; } 
			set 
			{     
				label.HorizontalAlign = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeHorizontalAlign()
		{
			// Must agree with the StringAlignment.Far assigned to Bottom titles in SetupDefaults.
			if (titlePanelDefault == TitleLocation.Bottom)
				return HorizontalAlign != StringAlignment.Far;
			else
				return HorizontalAlign != DefaultConstants.DefaultTextHorizontalAlign;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetHorizontalAlign()
		{
			if (titlePanelDefault == TitleLocation.Bottom)
				HorizontalAlign = StringAlignment.Far;
			else
				HorizontalAlign = DefaultConstants.DefaultTextHorizontalAlign;
		}
		#endregion

		#region VerticalAlign

		/// <summary>
		/// Gets or sets the vertical alignment of a string of text relative to its layout rectangle.
		/// </summary>
		/// <value>A StringAlignment object that specifies how the string is aligned.</value>
        [LocalizedDescription("SR_141"), NotifyParentProperty(true)]
		public StringAlignment VerticalAlign
		{
			get { return label.VerticalAlign; } 
			set { 
				label.VerticalAlign = value;
				UpdateAll(false, true);
			}
		}
		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeVerticalAlign()
		{
			return VerticalAlign  != DefaultConstants.DefaultTextVerticalAlign;
		}        

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetVerticalAlign()
		{
			VerticalAlign  = DefaultConstants.DefaultTextVerticalAlign;
		}
		#endregion

		#region Clip
		/// <summary>
		/// Specifies whether text will stop at the end of its cell's extents.
		/// </summary>
		/// <value>true to clip the text at the layout boundaries; otherwise false.</value>
        [LocalizedDescription("SR_143"), NotifyParentProperty(true)]
		public bool ClipText
		{
			get { return label.ClipText; } 
			set { 
				label.ClipText = value;
				UpdateAll(false, true);
			}
		}
		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeClipText()
		{
			return ClipText  != DefaultConstants.DefaultTextClipText;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetClipText()
		{
			ClipText = DefaultConstants.DefaultTextClipText;
		}
		#endregion

		#region Clip		
		/// <summary>
		/// This will tell the Font Metrics to Shrink
		/// </summary>		
        [LocalizedDescription("SR_144"), NotifyParentProperty(true)]
		public bool FontSizeBestFit
		{
			get { return label.FontSizeBestFit; } 
			set { 
				label.FontSizeBestFit = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeFontSizeBestFit()
		{
			return FontSizeBestFit  != DefaultConstants.DefaultTextFontSizeBestFit;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetFontSizeBestFit()
		{
			FontSizeBestFit = DefaultConstants.DefaultTextFontSizeBestFit;
		}
		#endregion

		#region TextStyle
		/// <summary>
		/// Returns the text orientation of the label.
		/// </summary>
		public TextOrientation GetTextOrientation(){
			return label.Orientation;
		}

		#endregion

		#region ToString
		/// <summary>
		/// Returns a string representation of this instance.
		/// </summary>
		/// <returns>String representation of the object.</returns>
		public override string ToString()
		{
			// Hidden titles show a fixed resource string instead of their text.
			if (!visible)
				return SR.GetString("SR_18");
			return text;
		}
		#endregion

		#region Location
		/// <summary>
		/// Gets the axis' location for the corresponding Title.
		/// </summary>
		/// <returns></returns>
		[NotifyParentProperty(true),EditorBrowsable(EditorBrowsableState.Never), LocalizedDescription("SR_145")]
		public TitleLocation Location
		{
			get { return titlePanel; }
			// Unlike the other setters, this one does not call UpdateAll and does not change the
			// orientation.
			set { titlePanel = value; }
		}

		/// <summary>
		/// Determines whether the Value property has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeLocation()
		{
			return titlePanel != titlePanelDefault;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetLocation()
		{
			titlePanel = titlePanelDefault;
		}


		#endregion

		#region Internal Methods
		/// <summary>
		/// This is used by the controller to determine whether the object
		/// has changed and it needs to be serialized.
		/// </summary>
		/// <returns>true if this object has non-default data.</returns>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			// The || operator stops at the first true result. Margins is not part of this check.
			return ShouldSerializeClipText() ||
			ShouldSerializeExtent() ||
			ShouldSerializeFont() ||
			ShouldSerializeFontColor() ||
			ShouldSerializeFontSizeBestFit() ||
			ShouldSerializeHorizontalAlign() ||
			ShouldSerializeLocation() ||
			ShouldSerializeText() ||
			ShouldSerializeVerticalAlign() ||
			ShouldSerializeVisible() ||
			ShouldSerializeWrapText();
		}
		#endregion
	}
}
