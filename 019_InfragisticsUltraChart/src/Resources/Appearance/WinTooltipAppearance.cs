/*
 * Holds the settings for when the Windows chart shows a tooltip, how it looks, and how the data
 * point under the mouse is highlighted. Every property setter stores its value and then calls
 * UpdateAll(false, true). Format and FormatString are linked: choosing a preset style rewrites the
 * format string, and writing a string switches the style to Custom. ShouldSerialize checks the
 * display mode, format string, font, text, back and border colours, and border style and thickness
 * against their defaults.
 */
using System.Drawing;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// When and how the Windows chart shows a tooltip and highlights the data point under the mouse.
	/// </summary>
	public class WinTooltipAppearance : ChartAppearance
	{
		private TooltipDisplay display = TooltipDisplay.OnMouseHover;
		private TooltipStyle format = DefaultConstants.DefaultTooltipFormat;
		private string formatString = DefaultConstants.DefaultTooltipFormatData;
		/// <summary>
		/// Cloning gives each appearance its own Font object instead of sharing the default one.
		/// </summary>
		private Font font = (Font)DefaultConstants.DefaultTextFont.Clone();
		private Color fontColor = DefaultConstants.DefaultTextColor;
		private Color backColor = DefaultConstants.DefaultTooltipBackColor;
		private Color borderColor = DefaultConstants.DefaultBorderColor;
		private LineDrawStyle borderStyle = LineDrawStyle.Solid;
		private int borderThickness = 1;
		private byte alphaLevel = DefaultConstants.DefaultColorAlpha;
		private bool highlightDataPoint = DefaultConstants.DefaultTooltipHighlightData;
		private Color highlightFillColor = DefaultConstants.DefaultTooltipHighlightFillColor;
		private Color highlightOutlineColor = DefaultConstants.DefaultTooltipHighlightOutlineColor;

		public WinTooltipAppearance(IChartComponent component) : base(component) { }

		public TooltipDisplay Display { get { return display; } set { display = value; UpdateAll(false, true); } }

		/// <summary>Choosing a preset format writes its format string; Custom keeps the current one.</summary>
		public TooltipStyle Format
		{
			get { return format; }
			set
			{
				format = value;
				// Only the four listed styles change formatString. None empties it. Custom, or any
				// other value, leaves the current string as it is. For example, setting
				// FormatString and then Format = Custom keeps that string. Setting Format =
				// DataValue afterwards puts back DefaultTooltipFormatData.
				switch (value)
				{
					case TooltipStyle.None: formatString = ""; break;
					case TooltipStyle.DataValue: formatString = DefaultConstants.DefaultTooltipFormatData; break;
					case TooltipStyle.LabelPlusDataValue: formatString = DefaultConstants.DefaultTooltipFormatLabelPlusData; break;
					case TooltipStyle.RowColumnPlusDataValue: formatString = DefaultConstants.DefaultTooltipFormatRowColumnPlusData; break;
				}
				UpdateAll(false, true);
			}
		}

		/// <summary>Any string set here makes the format Custom.</summary>
		public string FormatString { get { return formatString; } set { formatString = value; format = TooltipStyle.Custom; UpdateAll(false, true); } }
		/// <summary>
		/// The setter stores the given Font object itself, unlike the field's initial value, which
		/// is a clone.
		/// </summary>
		public Font Font { get { return font; } set { font = value; UpdateAll(false, true); } }
		public Color FontColor { get { return fontColor; } set { fontColor = value; UpdateAll(false, true); } }
		public Color BackColor { get { return backColor; } set { backColor = value; UpdateAll(false, true); } }
		public Color BorderColor { get { return borderColor; } set { borderColor = value; UpdateAll(false, true); } }
		public LineDrawStyle BorderStyle { get { return borderStyle; } set { borderStyle = value; UpdateAll(false, true); } }
		public int BorderThickness { get { return borderThickness; } set { borderThickness = value; UpdateAll(false, true); } }
		public byte AlphaLevel { get { return alphaLevel; } set { alphaLevel = value; UpdateAll(false, true); } }
		public bool HighlightDataPoint { get { return highlightDataPoint; } set { highlightDataPoint = value; UpdateAll(false, true); } }
		public Color HighlightFillColor { get { return highlightFillColor; } set { highlightFillColor = value; UpdateAll(false, true); } }
		public Color HighlightOutlineColor { get { return highlightOutlineColor; } set { highlightOutlineColor = value; UpdateAll(false, true); } }

		/// <summary>True when a setting differs from its default, so the designer saves the object.</summary>
		public bool ShouldSerialize()
		{
			// The font is compared with Equals rather than by reference. The field holds a clone,
			// so a reference comparison would always report a change, even when the font is still
			// the default.
			return display != TooltipDisplay.OnMouseHover || formatString != DefaultConstants.DefaultTooltipFormatData
				|| fontColor != DefaultConstants.DefaultTextColor || backColor != DefaultConstants.DefaultTooltipBackColor
				|| borderColor != DefaultConstants.DefaultBorderColor || borderThickness != 1 || borderStyle != LineDrawStyle.Solid
				|| !font.Equals(DefaultConstants.DefaultTextFont);
		}
	}
}
