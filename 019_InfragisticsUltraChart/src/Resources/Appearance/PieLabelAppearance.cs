using System;
using System.Drawing;
using System.ComponentModel;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Editor;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Designer-facing settings for pie chart labels. Every setter calls UpdateParentProperty so
	/// the owning chart appearance sees the change, and each setting has a Reset method and a
	/// ShouldSerialize check that compares it with its default.
	/// </summary>
	public class PieLabelAppearance : AppearanceHelper
	{
		/// <summary>
		/// Format and FormatString are two views of one state. Setting Format regenerates the
		/// string, and setting FormatString switches Format to Custom.
		/// </summary>
		private PieLabelFormat pieLabelStyle = DefaultConstants.DefaultPieChartLabelFormat;
		private string labelFormatString = DefaultConstants.DefaultPieChartLabelPercentValue;
		/// <summary>
		/// Font and FontColor are stored inside this LabelStyle object, not in fields of their own,
		/// so GetLabelStyle returns the same object those properties change.
		/// </summary>
		private LabelStyle labelStyle = DefaultConstants.DefaultPieChartLabelStyle;
		/// <summary>
		/// LeaderEndStyle and LeaderDrawStyle read and write this LineStyle object directly.
		/// </summary>
		private LineStyle lineStyle = DefaultConstants.DefaultPieChartLineStyle;
		private bool labelLines = DefaultConstants.DefaultPieChartLeaderLines;
		private int labelLineThickness = DefaultConstants.DefaultPieChartLeaderLineThickness;
		private Color borderColor = DefaultConstants.DefaultPieChartLabelBorderColor;
		private Color fillColor = DefaultConstants.DefaultPieChartLabelFillColor;
		private LineDrawStyle borderDrawStyle = DefaultConstants.DefaultPieChartLabelBorderDrawStyle;
		private int borderThickness = DefaultConstants.DefaultPieChartLabelBorderThickness;

		/// <summary>
		/// Creates a new instance of PieLabelAppearance
		/// </summary>
		public PieLabelAppearance() : base()
		{
		}

		/// <summary>
		/// Links this instance to its parent appearance under the given property name, which
		/// UpdateParentProperty relies on to report changes.
		/// </summary>
		internal PieLabelAppearance(ChartAppearance parent, string property) : base(parent, property)
		{
		}



		internal LabelStyle GetLabelStyle()
		{
			return labelStyle;
		}


		#region Properties (not serialized)
		#region Format

		/// <summary>
		/// Sets / Gets what shall be displayed
		/// </summary>
		[LocalizedDescription("SR_115")]
		public PieLabelFormat Format
		{
			get
			{
				return pieLabelStyle;
			}
			set
			{
				// The order matters: the field is set first because GenerateFormatString switches
				// on it. Custom has no case there, so choosing Custom keeps whatever format string
				// is already set.
				pieLabelStyle = value;
				GenerateFormatString();
				UpdateParentProperty();
			}
		}


		/// <summary>
		/// Returns whether the Format property should be serialized
		/// </summary>
		protected bool ShouldSerializeFormat()
		{
			// Always false, so Format is never written out on its own. It is saved through
			// FormatString, which sets Format to Custom when it is assigned back on load.
			return false;
		}

		/// <summary>
		/// Resets the Format property to its default value
		/// </summary>
		public void ResetFormat()
		{
			Format = DefaultConstants.DefaultPieChartLabelFormat;
		}

		#endregion Format
		#region FormatString

		/// <summary>
		/// <SUMMARY>
		/// 
		///   Allows to set a label format string ('{Format}'). 
		/// 
		/// </SUMMARY>
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_116")]
		public string FormatString
		{
			get
			{
				return labelFormatString;
			}
			set
			{
				labelFormatString = value;
				// Any assignment switches to Custom, even a value that equals one of the preset
				// strings. Format then no longer names the preset that produced the text.
				pieLabelStyle = PieLabelFormat.Custom;
				UpdateParentProperty();
			}
		}


		/// <summary>
		/// Returns whether the FormatString property should be 
		/// serialized
		/// </summary>
		protected bool ShouldSerializeFormatString()
		{
			// The default is the percent-value string, so a saved value of any other string comes
			// back as Custom when it is loaded.
			return (labelFormatString != DefaultConstants.DefaultPieChartLabelPercentValue);
		}

		/// <summary>
		/// Resets the FormatString property to its default value
		/// </summary>
		public void ResetFormatString()
		{
			// Resets through Format rather than the field. This restores the default preset
			// together with its matching string, so the two cannot drift apart.
			ResetFormat();
		}
		#endregion FormatString
		#region LeaderLinesVisible

		/// <summary>
		/// Sets / Gets whether the line attached to the label is visible
		/// </summary>
		[LocalizedDescription("SR_117")]
		public bool LeaderLinesVisible
		{
			get
			{
				return labelLines;
			}
			set
			{
				labelLines = value;
				UpdateParentProperty();
			}
		}


		/// <summary>
		/// Returns whether the LeaderLinesVisible property should be 
		/// serialized
		/// </summary>
		protected bool ShouldSerializeLeaderLinesVisible()
		{
			return (labelLines != DefaultConstants.DefaultPieChartLeaderLines);
		}

		/// <summary>
		/// Resets the LeaderLinesVisible property to its default
		/// value
		/// </summary>
		public void ResetLeaderLinesVisible()
		{
			LeaderLinesVisible = DefaultConstants.DefaultPieChartLeaderLines;
		}

		#endregion LeaderLinesVisible
		#region LeaderLineThickness

		/// <summary>
		/// Sets / Gets the thickness of the connecting line.
		/// </summary>
		[Editor(typeof (LineThicknessEditor), typeof (System.Drawing.Design.UITypeEditor))]
		[LocalizedDescription("SR_118")]
		public int LeaderLineThickness
		{
			get
			{
				return labelLineThickness;
			}
			set
			{
				// Rejects values outside 0 to DefaultLineLineThicknessMax before anything is
				// stored, so a bad value leaves the current thickness unchanged.
				ValidatePropertyInt("LeaderLineThickness", value, 0, 
					DefaultConstants.DefaultLineLineThicknessMax);
				labelLineThickness = value;
				UpdateParentProperty();
			}
		}


		/// <summary>
		/// Returns whether the LeaderLineThickness property should be 
		/// serialized
		/// </summary>
		protected bool ShouldSerializeLeaderLineThickness()
		{
			return (labelLineThickness != 
				DefaultConstants.DefaultPieChartLeaderLineThickness);
		}

		/// <summary>
		/// Resets the LeaderLineThickness property to its default value
		/// </summary>
		public void ResetLeaderLineThickness()
		{
			LeaderLineThickness = 
				DefaultConstants.DefaultPieChartLeaderLineThickness;
		}

		#endregion LeaderLineThickness
		#region Font

		/// <summary>
		/// Sets / Gets the font of the label.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_119")]
		public Font Font
		{
			get
			{
				return labelStyle.Font;
			}
			set
			{
				// The new Font is stored as given, not copied, so the caller and this label share
				// the same Font object.
				labelStyle.Font = value;
				UpdateParentProperty();
			}
		}


		/// <summary>
		/// Returns whether the Font property should be serialized.
		/// </summary>
		protected bool ShouldSerializeFont()
		{
			// The check goes through Font, which reads labelStyle.Font, so a null font here throws
			// instead of returning a result.
			return (!this.Font.Equals(DefaultConstants.DefaultPieChartLabelStyle.Font));
		}

		/// <summary>
		/// Resets the Font property to its default value.
		/// </summary>
		public void ResetFont()
		{
			// Stores a clone so that later changes or disposal of the label font leave the shared
			// default Font untouched.
			Font = (Font)DefaultConstants.
				DefaultPieChartLabelStyle.Font.Clone();
		}
		#endregion Font
		#region FontColor

		/// <summary>
		/// Sets / Gets the font color
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_120")]
		public Color FontColor
		{
			get
			{
				return labelStyle.FontColor;
			}
			set
			{
				labelStyle.FontColor = value;
				UpdateParentProperty();
			}
		}


		/// <summary>
		/// Returns whether the FontColor property should be serialized.
		/// </summary>
		protected bool ShouldSerializeFontColor()
		{
			// The default here is the general text colour, not a pie-specific constant, so reset
			// and serialization both measure against DefaultTextColor.
			return (!(FontColor == DefaultConstants.DefaultTextColor));
		}

		/// <summary>
		/// Resets FontColor property to its default value.
		/// </summary>
		public void ResetFontColor()
		{
			FontColor = DefaultConstants.DefaultTextColor;
		}
		#endregion FontColor
		#region LeaderEndStyle

		/// <summary>
		/// Sets / Gets whether the line ends with a flat or arrow-like cap
		/// </summary>
		[Editor(typeof (LineCapStyleEditor), typeof (System.Drawing.Design.UITypeEditor))]
		[LocalizedDescription("SR_121")]
		[NotifyParentProperty(true)]
		public LineCapStyle LeaderEndStyle
		{
			get
			{
				return lineStyle.EndStyle;
			}
			set
			{
				lineStyle.EndStyle = value;
				UpdateParentProperty();
			}
		}


		/// <summary>
		/// Returns whether the LeaderEndStyle property should be 
		/// serialized
		/// </summary>
		protected bool ShouldSerializeLeaderEndStyle()
		{
			return (lineStyle.EndStyle !=
				DefaultConstants.DefaultPieChartLineStyle.EndStyle);
		}

		/// <summary>
		/// Resets the LeaderEndStyle property to its default value
		/// </summary>
		public void ResetLeaderEndStyle()
		{
			LeaderEndStyle =	DefaultConstants.DefaultPieChartLineStyle.EndStyle;
		}

		#endregion LeaderEndStyle
		#region LeaderDrawStyle

		/// <summary>
		/// Sets / Gets whether the line is solid, dashed, dotted, etc.
		/// </summary>
		[Editor(typeof (LineStyleEditor), typeof (System.Drawing.Design.UITypeEditor))]
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_122")]
		public LineDrawStyle LeaderDrawStyle
		{
			get
			{
				return lineStyle.DrawStyle;
			}
			set
			{
				lineStyle.DrawStyle = value;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Returns whether the LeaderDrawStyle property should be 
		/// serialized
		/// </summary>
		protected bool ShouldSerializeLeaderDrawStyle()
		{
			return (lineStyle.DrawStyle != 
				DefaultConstants.DefaultPieChartLineStyle.DrawStyle);
		}

		/// <summary>
		/// Resets the LeaderDrawStyle property to its default value
		/// </summary>
		public void ResetLeaderDrawStyle()
		{
			LeaderDrawStyle =	DefaultConstants.DefaultPieChartLineStyle.DrawStyle;
		}
		#endregion LeaderDrawStyle
		#region BorderColor

		/// <summary>
		/// Sets / Gets the color of the label border.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_123")]
		public Color BorderColor
		{
			get
			{
				return borderColor;
			}
			set
			{
				borderColor = value;
				UpdateParentProperty();
			}
		}

		/// <summary>
		/// Returns whether the BorderColor property should be serialized.
		/// </summary>
		protected bool ShouldSerializeBorderColor()
		{
			return (BorderColor != DefaultConstants.DefaultPieChartLabelBorderColor);
		}

		/// <summary>
		/// Resets BorderColor property to its default value.
		/// </summary>
		public void ResetBorderColor()
		{
			BorderColor = DefaultConstants.DefaultPieChartLabelBorderColor;
		}
		#endregion BorderColor
		#region FillColor

		/// <summary>
		/// Sets / Gets the label fill color.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_124")]
		public Color FillColor
		{
			get
			{
				return fillColor;
			}
			set
			{
				fillColor = value;
				UpdateParentProperty();
			}
		}


		/// <summary>
		/// Returns whether the FillColor property should be serialized.
		/// </summary>
		protected bool ShouldSerializeFillColor()
		{
			return (FillColor != DefaultConstants.DefaultPieChartLabelFillColor);
		}

		/// <summary>
		/// Resets FillColor property to its default value.
		/// </summary>
		public void ResetFillColor()
		{
			FillColor = DefaultConstants.DefaultPieChartLabelFillColor;
		}
		#endregion FillColor
		#region BorderThickness

		/// <summary>
		/// Sets / Gets the label border thickness
		/// </summary>
		[NotifyParentProperty(true)]
		[Editor(typeof (LineThicknessEditor), typeof (System.Drawing.Design.UITypeEditor))]
		[LocalizedDescription("SR_125")]
		public int BorderThickness
		{
			get
			{
				return borderThickness;
			}
			set
			{
				// Same range check as LeaderLineThickness. A value out of range is rejected before
				// the field or the parent is updated.
				ValidatePropertyInt("BorderThickness", value, 0, 
					DefaultConstants.DefaultLineLineThicknessMax);
				borderThickness = value;
				UpdateParentProperty();
			}
		}


		/// <summary>
		/// Returns whether the BorderThickness property should be 
		/// serialized
		/// </summary>
		protected bool ShouldSerializeBorderThickness()
		{
			return (BorderThickness != 
				DefaultConstants.DefaultPieChartLabelBorderThickness);
		}

		/// <summary>
		/// Resets the BorderThickness property to its default value
		/// </summary>
		public void ResetBorderThickness()
		{
			BorderThickness = 
				DefaultConstants.DefaultPieChartLabelBorderThickness;
		}
		#endregion BorderThickness
		#region BorderDrawStyle
		/// <summary>
		/// Sets / Gets whether the label has a solid or  dotted border
		/// </summary>
		[NotifyParentProperty(true)]
		[Editor(typeof (LineStyleEditor), typeof (System.Drawing.Design.UITypeEditor))]
		[LocalizedDescription("SR_126")]
		public LineDrawStyle BorderDrawStyle
		{
			get
			{
				return borderDrawStyle;
			}
			set
			{
				borderDrawStyle = value;
				UpdateParentProperty();
			}
		}


		/// <summary>
		/// Returns whether the BorderDrawStyle property should be 
		/// serialized
		/// </summary>
		protected bool ShouldSerializeBorderDrawStyle()
		{
			return (BorderDrawStyle != 
				DefaultConstants.DefaultPieChartLabelBorderDrawStyle);
		}

		/// <summary>
		/// Resets the BorderDrawStyle property to its default value
		/// </summary>
		public void ResetDrawStyle()
		{
			BorderDrawStyle = 
				DefaultConstants.DefaultPieChartLabelBorderDrawStyle;
		}
		#endregion
		#endregion Properties (not serialized)



		#region Additional functionality
		/// <summary>
		/// Maps a preset Format to its format string. None gives an empty string, so no label text
		/// is produced. Custom and any unlisted value leave the current string untouched.
		/// </summary>
		private void GenerateFormatString()
		{
			switch (pieLabelStyle)
			{
				case PieLabelFormat.None:
					
					labelFormatString = "";
					break;
				case PieLabelFormat.ItemLabel:

					labelFormatString = 
						DefaultConstants.DefaultPieChartLabelItemLabel;
					break;
				case PieLabelFormat.DataValue:

					labelFormatString = 
						DefaultConstants.DefaultPieChartLabelDataValue;
					break;
				case PieLabelFormat.PercentValue:

					labelFormatString = 
						DefaultConstants.DefaultPieChartLabelPercentValue;
					break;
				case PieLabelFormat.LabelAndPercent:

					labelFormatString = 
						DefaultConstants.DefaultPieChartLabelLabelandPercent;
					break;
			}
		}
		#endregion Additional functionality




		#region Serialization
		/// <summary>
		/// Returns whether any properties should be serialized
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			// True as soon as any one setting differs from its default. ShouldSerializeFormat adds
			// nothing here because it always returns false.
			return (
				ShouldSerializeBorderColor() ||
				ShouldSerializeBorderDrawStyle() ||
				ShouldSerializeBorderThickness() ||
				ShouldSerializeFillColor() ||
				ShouldSerializeFont() ||
				ShouldSerializeFontColor() ||
				ShouldSerializeFormat() ||
				ShouldSerializeFormatString() ||
				ShouldSerializeLeaderDrawStyle() ||
				ShouldSerializeLeaderEndStyle() ||
				ShouldSerializeLeaderLinesVisible() ||
				ShouldSerializeLeaderLineThickness());
		}
		#endregion Serialization


		/// <summary>
		/// Returns a string representation of the instance.
		/// </summary>
		/// <returns>String representation</returns>
		public override string ToString()
		{
			string s;
			// Shows the format string in parentheses. For example, Format None gives "()".
			s = "(" + FormatString + ")";
			return s;
		}

	}
}
