#region Using directives
using System;
using System.ComponentModel;
using System.Collections;
using System.Drawing;
using System.Windows.Forms;
using System.Web.UI.WebControls;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Data.Primitives;
using Infragistics.UltraChart.Shared.Events;
using Infragistics.UltraChart.Shared;
using Infragistics.UltraChart.Shared.Serializers;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Editor;

#endregion

namespace Infragistics.UltraChart.Resources.Appearance
{
	#region WebTooltipAppearance
	/// <summary>
	/// Class used for enabling or disabling the display of tooltips.
	/// </summary>
	public class WebTooltipAppearance : ChartAppearance
	{
		/// <summary>
		/// Variables
		/// </summary>
		private TooltipDisplay display	= TooltipDisplay.Never;
		/// <summary>
		/// The defaults for format and formatString are separate constants, so they agree only if
		/// DefaultTooltipFormat yields DefaultTooltipFormatData in GenerateFormatString.
		/// </summary>
		private TooltipStyle   format	= DefaultConstants.DefaultTooltipFormat;
		private string		formatString= DefaultConstants.DefaultTooltipFormatData;
		/// <summary>
		/// A fresh Style's font is the default; ShouldSerializeFont and ResetFont rebuild it the
		/// same way for comparison.
		/// </summary>
		private FontInfo	font		= new Style().Font;	
		private Color		fontColor	= DefaultConstants.DefaultTextColor;				
		private int		borderThickness	= DefaultConstants.DefaultBorderThickness;
		private Color		borderColor	= DefaultConstants.DefaultBorderColor;				
		private Color		backColor	= DefaultConstants.DefaultTooltipBackColor;
		private int			alpha	= DefaultConstants.DefaultColorAlpha;
		private bool		highlightData	= DefaultConstants.DefaultTooltipHighlightData;
		private Color		highlightFillColor		= DefaultConstants.DefaultTooltipHighlightFillColor;
		private Color		highlightOutlineColor	= DefaultConstants.DefaultTooltipHighlightOutlineColor;
		private ArrayList	highlightRowsCols		= new ArrayList();

		private bool	 enableFading = DefaultConstants.DefaultEnableFadingEffect;
		private int padding = 0;

		/// <summary>
		/// Constructor
		/// </summary>
		public WebTooltipAppearance() : base()
		{			
			
		}

		/// <summary>
		/// Constructor
		/// </summary>
		public WebTooltipAppearance(IChartComponent component)	: base(component)
		{
			// With a component present, the default display comes from the auto-click flag, then
			// the auto-move flag. The parameterless constructor always keeps Never, while
			// ShouldSerializeDisplay still compares against the flag-based default.
			if ( DefaultConstants.DefaultTooltipAutoMouseClick )
				display = TooltipDisplay.MouseClick;
			else if ( DefaultConstants.DefaultTooltipAutoMouseMove )
				display = TooltipDisplay.MouseMove;			
		}

		#region Display
		/// <summary>
		/// Gets or sets when the tooltips are displayed, if at all.
		/// </summary>		
		[NotifyParentProperty(true),
		LocalizedDescription("SR_148")]
		public TooltipDisplay Display
		{
			get { return display; } 
			set 
			{ 
				display = value;				
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeDisplay()
		{
			if ( DefaultConstants.DefaultTooltipAutoMouseClick )
				return display != TooltipDisplay.MouseClick;
			else if ( DefaultConstants.DefaultTooltipAutoMouseMove )
				return display != TooltipDisplay.MouseMove;
			else
				return display != TooltipDisplay.Never;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetDisplay()
		{
			if ( DefaultConstants.DefaultTooltipAutoMouseClick )
				Display = TooltipDisplay.MouseClick;
			else if ( DefaultConstants.DefaultTooltipAutoMouseMove )
				Display = TooltipDisplay.MouseMove;			
			else
				Display = TooltipDisplay.Never;
		}
		#endregion

		#region Format
		/// <summary>
		/// Gets or sets the particular format used to display the tooltipped information.
		/// </summary>		
		[NotifyParentProperty(true),
		LocalizedDescription("SR_149")]
		public TooltipStyle Format
		{
			get { return format; } 
			set 
			{ 
				format = value; 
				// The preset format string is rebuilt, so any custom string is overwritten. For
				// Custom and any value not handled, the current string is kept.
				GenerateFormatString();
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeFormat()
		{
			// Always false, so Format is never saved. After a reload it stays at its default until
			// FormatString is applied, and that setter forces the format to Custom.
			return false;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetFormat()
		{
			Format = DefaultConstants.DefaultTooltipFormat;
		}
		#endregion

		#region FormatString
		/// <summary>
		/// Specifies a string (which can include metacharacters) which defines the format of the tip.
		/// </summary>
		[NotifyParentProperty(true),
		LocalizedDescription("SR_150")
		]
		public string FormatString
		{
			get { return formatString; } 
			set 
			{ 
				formatString = value;
				// Any assigned string, even one equal to a preset, switches the format to Custom.
				// This assignment writes the field directly, so GenerateFormatString does not run.
				format = TooltipStyle.Custom;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeFormatString()
		{
			return formatString != DefaultConstants.DefaultTooltipFormatData;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetFormatString()
		{
			// Resetting the format rebuilds the string from the default format, and this is the
			// only way the string returns to a preset.
			ResetFormat();
		}
		#endregion

		#region Font
		/// <summary>
		/// Gets/Sets the font of the text for the Tooltip
		/// </summary>
		[LocalizedDescription("SR_151"), NotifyParentProperty(true), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public FontInfo Font
		{
			get { return font; } 
			set 
			{ 
				// The members are copied into the existing FontInfo rather than the reference
				// being replaced, so code holding the old reference sees the new values. A null
				// value fails on the first access.
				font.Bold = value.Bold;
				font.Italic = value.Italic;
				font.Name = value.Name;
				font.Names = value.Names;
				font.Overline = value.Overline;
				font.Size = value.Size;
				font.Strikeout = value.Strikeout;
				font.Underline = value.Underline;				
				// A font change is treated as a layout change, so the first argument is true,
				// unlike the other tooltip setters.
				UpdateAll(true, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeFont()
		{
			FontInfo font = new Style().Font;
			if ( this.font.Bold != font.Bold ||
				this.font.Italic != font.Italic ||
				this.font.Name != font.Name ||
				this.font.Names != font.Names ||
				this.font.Overline != font.Overline ||
				this.font.Size != font.Size ||
				this.font.Strikeout != font.Strikeout ||
				this.font.Underline != font.Underline )
				return true;

			return false;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetFont()
		{
			Font = new Style().Font;
		}
		#endregion

		#region FontColor

		/// <summary>
		/// Gets or sets the fontcolor of the tooltip text.
		/// </summary>
		[	NotifyParentProperty(true),
		LocalizedDescription("SR_152")]
		public Color FontColor
		{
			get { return fontColor; } 
			set 
			{ 
				fontColor = value; 
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeFontColor()
		{
			return fontColor != DefaultConstants.DefaultTextColor;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetFontColor()
		{
			FontColor = DefaultConstants.DefaultTextColor;
		}
		#endregion        

		#region enableFading
		/// <summary>
		/// Specifies whether the fading effect is enabled.
		/// </summary>		
		[NotifyParentProperty(true),
		LocalizedDescription("SR_153")]
		public bool EnableFadingEffect
		{
			get { return enableFading; } 
			set 
			{ 
				// No UpdateAll call is made here, so changing this does not trigger a redraw.
				enableFading = value;
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeEnableFadingEffect()
		{
			return enableFading != DefaultConstants.DefaultEnableFadingEffect;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetEnableFadingEffect()
		{
			EnableFadingEffect = DefaultConstants.DefaultEnableFadingEffect;
		}
		#endregion

		#region BorderThickness		
		/// <summary>
		/// Specifies the thickness of tooltip's outer edge in pixels. A value of 0 means to draw no edge.
		/// </summary>
		[NotifyParentProperty(true),
		Editor(typeof(LineThicknessEditor), typeof(System.Drawing.Design.UITypeEditor)),		
		LocalizedDescription("SR_154")
		]
		public int BorderThickness
		{
			get { return borderThickness; } 
			set 
			{ 
				// No range check is made; the summary says 0 draws no edge, and negative values
				// are stored as given.
				borderThickness = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeBorderThickness()
		{
			return borderThickness != DefaultConstants.DefaultBorderThickness;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetBorderThickness()
		{
			BorderThickness = DefaultConstants.DefaultBorderThickness;
		}
		#endregion

		#region BorderColor		
		/// <summary>
		/// Specifies the color of the tooltip's outer edge.
		/// </summary>		
		[NotifyParentProperty(true),
		LocalizedDescription("SR_155")]
		public Color BorderColor
		{
			get { return borderColor; } 
			set 
			{ 
				borderColor = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeBorderColor()
		{
			return borderColor != DefaultConstants.DefaultBorderColor;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetBorderColor()
		{
			BorderColor = DefaultConstants.DefaultBorderColor;
		}
		#endregion        

		#region BackColor		
		/// <summary>
		/// Specifies the color of the tooltip's body.
		/// </summary>		
		[NotifyParentProperty(true),
		LocalizedDescription("SR_156")]
		public Color BackColor
		{
			get { return backColor; } 
			set 
			{ 
				backColor = value;				
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeBackColor()
		{
			return backColor != DefaultConstants.DefaultTooltipBackColor;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetBackColor()
		{
			BackColor = DefaultConstants.DefaultTooltipBackColor;
		}
		#endregion        

		#region GetChartInfoFromPoint
		/// <summary>
		/// This method creates a ChartDataEventArgs class by the ( x, y) pixel corrdinates of the chart.
		/// </summary>
		/// <param name="x">x-coordinate in pixels. The upper-left corner of the control is (0, 0).</param>
		/// <param name="y">y-coordinate in pixels. The upper-left corner of the control is (0, 0).</param>
		/// <returns>ChartDataEventArgs instance</returns>
		public ChartDataEventArgs GetChartInfoFromPoint(int x, int y)
		{
			// Without a parent component, such as after the parameterless constructor, this
			// returns null.
			if ( component != null )
				return component.GetChartInfoFromPoint( new Point( x, y ) );
			else
				return null;
		}
		#endregion

		#region Internal
		/// <summary>
		/// Generates the format string from the format enum.
		/// </summary>
		protected void GenerateFormatString()
		{
			switch ( format )
			{
				case TooltipStyle.None:
				{
					formatString = "";
					break;
				}
				case TooltipStyle.DataValue:
				{
					formatString = DefaultConstants.DefaultTooltipFormatData;
					break;
				}
				case TooltipStyle.LabelPlusDataValue:
				{
					formatString = DefaultConstants.DefaultTooltipFormatLabelPlusData;
					break;
				}
				case TooltipStyle.RowColumnPlusDataValue:
				{
					formatString = DefaultConstants.DefaultTooltipFormatRowColumnPlusData;
					break;
				}
			}
		}
		#endregion

		#region ToString
		/// <summary>
		/// Returns a string representation of this instance.
		/// </summary>
		/// <returns>String representation of the object.</returns>
		public override string ToString()
		{
			if ( display == TooltipDisplay.Never )
				return SR.GetString("SR_18");
			else
				return ( display.ToString());
		}
		#endregion

		#region Padding

		/// <summary>
		/// Represents the space between the lines of text displayed in the tooltip.
		/// </summary>
		public int Padding
		{
			get 
			{
				return this.padding;
			}
			set
			{
				// No UpdateAll call is made, and ResetPadding writes the field directly as well.
				this.padding = value;
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializePadding()
		{
			return padding != 0;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetPadding()
		{
			padding = 0;
		}

		#endregion // Padding

		#region ShouldSerialize

		/// <summary>
		/// This is used by the controller to determine whether the object
		/// has changed and it needs to be serialized.
		/// </summary>
		/// <returns>true if this object has non-default data.</returns>
		public bool ShouldSerialize()
		{
			// Highlight settings, alpha and the highlighted rows and columns are not part of this
			// check, so changes to them alone do not mark the object as changed.
			return ShouldSerializeBackColor() ||
				ShouldSerializeBorderColor() ||
				ShouldSerializeBorderThickness() ||
				ShouldSerializeDisplay() ||
				ShouldSerializeEnableFadingEffect() ||
				ShouldSerializeFont() ||
				ShouldSerializeFontColor() ||
				ShouldSerializeFormat() ||
				ShouldSerializeFormatString() ||
				ShouldSerializePadding();
		}

		#endregion // ShouldSerialize

	}

	#endregion // WebTooltipAppearance
}
