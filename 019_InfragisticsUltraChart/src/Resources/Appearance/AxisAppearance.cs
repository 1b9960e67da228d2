using System;
using System.Drawing;
using System.ComponentModel;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// The AxisAppearance class describes the appearance attributes and properties of an axis.
	/// </summary>
	[Browsable(true)]
	public class AxisAppearance : ChartAppearance
	{
		#region Private or protected member variables

		/// <summary>
		/// Stays at the enum default until it is set through the second constructor or
		/// SetAxisNumber; it is passed on to the labels.
		/// </summary>
		private AxisNumber axisNumber;

		private bool axisVisible = DefaultConstants.DefaultAxisVisible;  // Visibility of the axis
		private int lineThickness = DefaultConstants.DefaultAxisThickness;  // Thickness of the axis line
		private GridlinesAppearance majorGridLines;  // Properties of Major gridlines for this axis.
		private GridlinesAppearance minorGridLines; // Properties of Minor gridlines for this axis.
		/// <summary>
		/// Initial values are literals here, but the Should/Reset pair compares against
		/// DefaultAxisLineStyle, so both must agree or a fresh axis would count as changed.
		/// </summary>
		private LineCapStyle endStyle = LineCapStyle.NoAnchor;  // End cap style of the axis
		private LineDrawStyle drawStyle = LineDrawStyle.Solid;
		private AxisTickStyle tickStyle = DefaultConstants.DefaultAxisTickStyle;
		private double tickPercentage = DefaultConstants.DefaultAxisTickDistanceDefaultPercentage;  // Percentage of the chart to show a tickmark
		private double tickInterval = DefaultConstants.DefaultAxisTickInterval;  // Interval that a tickmark must falll on before being shown.
		private int widthOrHeight = DefaultConstants.DefaultAxisExtent;  // The width of a y axis or height of an x axis.
		/// <summary>
		/// Axis line uses the default text colour, so the Should/Reset pair below compares against
		/// that same constant.
		/// </summary>
		private Color lineColor = DefaultConstants.DefaultTextColor;
		private AxisLabelAppearance labelAppearance;  // Appearance of the axis labels
		#endregion

		#region Constructors and Destructors
		/// <summary>
		/// Constructor for the AxisAppearance class
		/// </summary>
		public AxisAppearance()
		{
			// axisNumber is still the enum default here, because the parameterless constructor
			// never sets it.
			this.labelAppearance = new AxisLabelAppearance((ChartAppearance)this, "Labels", this.axisNumber);
			// The property names given to child appearances must match the property names below,
			// because UpdateParentProperty finds them through reflection.
			this.majorGridLines = new GridlinesAppearance((ChartAppearance)this, "MajorGridLines", 
				GridlinesAppearance.GridlinesType.Major);
			this.minorGridLines = new GridlinesAppearance((ChartAppearance)this, "MinorGridLines", 
				GridlinesAppearance.GridlinesType.Minor);
		}

		/// <summary>
		/// Constructor for the AxisAppearance class for a particular chart component.
		/// </summary>
		/// <param name="component">Can be not be null.</param>
		/// <param name="axisNumber">Identifies the axis that these appearance attributes belong to</param>
		public AxisAppearance(IChartComponent component, AxisNumber axisNumber) : base(component)
		{
			// Assigned before the labels are created so that they receive the actual axis.
			this.axisNumber = axisNumber;
			this.labelAppearance = new AxisLabelAppearance((ChartAppearance)this, "Labels", axisNumber);
			this.majorGridLines = new GridlinesAppearance((ChartAppearance)this, "MajorGridLines", 
				GridlinesAppearance.GridlinesType.Major);
			this.minorGridLines = new GridlinesAppearance((ChartAppearance)this, "MinorGridLines", 
				GridlinesAppearance.GridlinesType.Minor);
		}

		#endregion

		#region Methods and Properties

		/// <summary>
		/// Also passes the new number on to the existing labels.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public void SetAxisNumber(AxisNumber number)
		{
			this.axisNumber = number;
			this.labelAppearance.SetAxisNumber(number);
		}

		/// <summary>
		/// Sets or gets whether the overall axis is visible.
		/// </summary>
		[LocalizedDescription("SR_5")]
		[NotifyParentProperty(true)]
		public bool Visible 
		{
			get {return this.axisVisible;}
			set 
			{
				this.axisVisible = value;
				// Showing or hiding the axis changes the space it takes, so the layout is resized
				// as well as redrawn.
				UpdateAll(true, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeVisible() {return (!(this.axisVisible == DefaultConstants.DefaultAxisVisible));}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetVisible() {Visible = DefaultConstants.DefaultAxisVisible;}


		/// <summary>
		/// Sets and gets the thickness of the axis.  Thickness ranges between 0 and the maximum line thickness
		/// </summary>
		/// <exception cref="ArgumentOutOfRangeException">the value is less than 0 or above the maximum line thickness</exception>
		[LocalizedDescription("SR_6")]
		[NotifyParentProperty(true)]
		[Editor(typeof(Infragistics.UltraChart.Resources.Editor.LineThicknessEditor), typeof(System.Drawing.Design.UITypeEditor))]
		public int LineThickness 
		{
			get {return this.lineThickness;}
			set 
			{
				// Zero is allowed, which gives a line with no thickness; the name passed is
				// "Thickness", not the property name.
				ValidatePropertyInt("Thickness", value, 0, DefaultConstants.DefaultLineLineThicknessMax);
				this.lineThickness = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeLineThickness() 
		{
			return (!(this.lineThickness == DefaultConstants.DefaultAxisThickness));
		}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetLineThickness() {LineThickness = DefaultConstants.DefaultAxisThickness;}

		/// <summary>
		/// Sets and gets the cap style for the end of the axis line
		/// </summary>
		[LocalizedDescription("SR_7")]
		[Editor(typeof(Infragistics.UltraChart.Resources.Editor.LineCapStyleEditor), typeof(System.Drawing.Design.UITypeEditor))]
		[NotifyParentProperty(true)]
		public LineCapStyle LineEndCapStyle 
		{
			get {return this.endStyle;}
			set 
			{
				this.endStyle = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeLineEndCapStyle() 
		{
			return (!(this.endStyle == DefaultConstants.DefaultAxisLineStyle.EndStyle));
		}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetLineEndCapStyle() {LineEndCapStyle = DefaultConstants.DefaultAxisLineStyle.EndStyle;}

		/// <summary>
		/// Sets and gets the drawing style of the axis line
		/// </summary>
		[LocalizedDescription("SR_8")]
		[Editor(typeof(Infragistics.UltraChart.Resources.Editor.LineStyleEditor), typeof(System.Drawing.Design.UITypeEditor))]
		[NotifyParentProperty(true)]
		public LineDrawStyle LineDrawStyle 
		{
			get {return this.drawStyle;}
			set 
			{
				this.drawStyle = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeLineDrawStyle() 
		{
			return (!(this.drawStyle == DefaultConstants.DefaultAxisLineStyle.DrawStyle));
		}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetLineDrawStyle() {LineDrawStyle = DefaultConstants.DefaultAxisLineStyle.DrawStyle;}

		/// <summary>
		/// Sets and gets the appearance of the major gridlines for this axis
		/// </summary>
		[LocalizedDescription("SR_9")]
		[NotifyParentProperty(true)]
		[TypeConverter(typeof(ExpandableObjectConverter))]
		[System.Web.UI.PersistenceMode(System.Web.UI.PersistenceMode.InnerProperty)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public GridlinesAppearance MajorGridLines 
		{
			get {return this.majorGridLines;}
			set 
			{
				// Null is replaced with fresh default gridlines, so the property is never null and
				// ShouldSerializeMajorGridLines can call into it; ResetMajorGridLines relies on
				// this.
				if (value == null)
					value = new GridlinesAppearance((ChartAppearance)(this), "MajorGridLines", 
						GridlinesAppearance.GridlinesType.Major);

				this.majorGridLines = value;
				// A value created elsewhere is re-pointed at this axis so that its own changes
				// write back here.
				this.majorGridLines.SetParentAppearance(this);
				this.majorGridLines.SetParentProperty("MajorGridLines");
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeMajorGridLines() 
		{
			// Serialized only when something inside the gridlines differs from its defaults.
			return this.majorGridLines.ShouldSerialize();
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetMajorGridLines() {MajorGridLines = null;}

		/// <summary>
		/// Sets and gets the appearance of the minor gridlines for this axis
		/// </summary>
		[LocalizedDescription("SR_10")]
		[NotifyParentProperty(true)]
		[TypeConverter(typeof(ExpandableObjectConverter))]
		[System.Web.UI.PersistenceMode(System.Web.UI.PersistenceMode.InnerProperty)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public GridlinesAppearance MinorGridLines 
		{
			get {return this.minorGridLines;}
			set 
			{
				// Same null handling as MajorGridLines, which the Reset method and ShouldSerialize
				// both rely on.
				if (value == null)
					value = new GridlinesAppearance((ChartAppearance)this, "MinorGridLines", 
						GridlinesAppearance.GridlinesType.Minor);

				this.minorGridLines = value;
				this.minorGridLines.SetParentAppearance(this);
				this.minorGridLines.SetParentProperty("MinorGridLines");
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeMinorGridLines() 
		{
			return this.minorGridLines.ShouldSerialize();
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetMinorGridLines() {MinorGridLines = null;}

		/// <summary>
		/// Sets and gets the style of the tickmarks
		/// </summary>
		[LocalizedDescription("SR_11")]
		[NotifyParentProperty(true)]
		public AxisTickStyle TickmarkStyle 
		{
			get {return this.tickStyle;}
			set 
			{
				this.tickStyle = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeTickmarkStyle() 
		{
			return (!(this.tickStyle == DefaultConstants.DefaultAxisTickStyle));
		}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetTickmarkStyle() {TickmarkStyle = DefaultConstants.DefaultAxisTickStyle;}

		/// <summary>
		/// Sets and gets the percentage of the axis between tickmarks
		/// </summary>
		[LocalizedDescription("SR_12")]
		[NotifyParentProperty(true)]
		public double TickmarkPercentage 
		{
			get {return this.tickPercentage;}
			set 
			{
				// Range is 0 to 100 inclusive; this setter throws ArgumentException rather than
				// the range exception used elsewhere.
				if (value > 100 || value < 0)
					throw new System.ArgumentException(GetResourceString("E_PROP_PERCENTAGE"));

				this.tickPercentage = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeTickmarkPercentage() 
		{
			return (!(this.tickPercentage == DefaultConstants.DefaultAxisTickDistanceDefaultPercentage));
		}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetTickmarkPercentage() {TickmarkPercentage = DefaultConstants.DefaultAxisTickDistanceDefaultPercentage;}

		/// <summary>
		/// Sets and gets the interval between showing tickmarks
		/// </summary>
		[LocalizedDescription("SR_13")]
		[NotifyParentProperty(true)]
		public double TickmarkInterval 
		{
			get {return this.tickInterval;}
			set 
			{
				// Not validated; ToString treats 0 as a special case when the tick style is
				// SmartInterval.
				this.tickInterval = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeTickmarkInterval() 
		{
			return (!(this.tickInterval == DefaultConstants.DefaultAxisTickInterval));
		}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetTickmarkInterval() {TickmarkInterval = DefaultConstants.DefaultAxisTickInterval;}

		/// <summary>
		/// Sets and gets the width of the axis
		/// </summary>
		[LocalizedDescription("SR_14")]
		[NotifyParentProperty(true)]
		public int Extent 
		{
			get {return this.widthOrHeight;}
			set 
			{
				// Minimum is 1, so an axis always takes some space; the name passed in the
				// exception is "Thickness".
				ValidatePropertyInt("Thickness", value, 1, DefaultConstants.DefaultAxisExtentMax);
				this.widthOrHeight = value;
				// Extent is the width of a y axis or the height of an x axis, so a change requires
				// a relayout.
				UpdateAll(true, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeExtent() 
		{
			return (!(this.widthOrHeight == DefaultConstants.DefaultAxisExtent));
		}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetExtent() {Extent = DefaultConstants.DefaultAxisExtent;}

		/// <summary>
		/// Changing the colour redraws without resizing.
		/// </summary>
		[LocalizedDescription("SR_15")]
		[NotifyParentProperty(true)]
		public Color LineColor 
		{
			get {return this.lineColor;}
			set 
			{
				this.lineColor = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeLineColor() 
		{
			// Compares with Color's != operator, which also compares the colour name, so a value
			// equal in ARGB but named differently counts as changed.
			return (this.lineColor != DefaultConstants.DefaultTextColor);
		}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetLineColor() {LineColor = DefaultConstants.DefaultTextColor;}
		
		/// <summary>
		/// Sets and gets the appearance of the axis labels
		/// </summary>
		[LocalizedDescription("SR_17")]
		[NotifyParentProperty(true)]
		[TypeConverter(typeof(ExpandableObjectConverter))]
		[System.Web.UI.PersistenceMode(System.Web.UI.PersistenceMode.InnerProperty)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public AxisLabelAppearance Labels
		{
			get {return this.labelAppearance;}
			set
			{
				// Null gives default labels, which keeps the property non-null for
				// ShouldSerializeLabels.
				if (value == null)
					value = new AxisLabelAppearance((ChartAppearance)this, "Labels", this.axisNumber);

				this.labelAppearance = value;
				// Labels always take this axis's current number, even when the object was made for
				// another axis.
				this.labelAppearance.SetAxisNumber(this.axisNumber);
				this.labelAppearance.SetParentAppearance(this);
				this.labelAppearance.SetParentProperty("Labels");
				// Label changes can alter how much space the axis needs, so the layout is resized
				// too.
				UpdateAll(true, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeLabels() 
		{
			return this.labelAppearance.ShouldSerialize();
		}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetLabels() { Labels = null; }

		/// <summary>
		/// Private method that determines whether to serialize this section
		/// </summary>
		/// <returns></returns>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			// The axis section is written if any single setting or child appearance differs from
			// its defaults.
			return (ShouldSerializeExtent() || ShouldSerializeLineColor() || ShouldSerializeLineDrawStyle()
				|| ShouldSerializeLineEndCapStyle() || ShouldSerializeLineThickness() || ShouldSerializeTickmarkInterval()
				|| ShouldSerializeMinorGridLines() || ShouldSerializeMajorGridLines() || ShouldSerializeTickmarkPercentage()
				|| ShouldSerializeTickmarkStyle() || ShouldSerializeVisible() || ShouldSerializeLabels());
		}

		public override string ToString()
		{
			// Summary shown in the property grid: only the tick setting for the current style.
			string toReturn = "(" + SR.GetString("SR_187") + "=";
			if (TickmarkStyle == AxisTickStyle.SmartInterval)
			{
				// For SmartInterval, an interval of 0 is shown with a resource string instead of
				// the number.
				if (this.tickInterval == 0)
					toReturn = toReturn + SR.GetString("SR_188");
				else
					toReturn = toReturn + this.tickInterval.ToString();
			}
			else if (TickmarkStyle == AxisTickStyle.Percentage)
			{
				// Shown with at most one decimal: 12.34 displays as "12.3%", and 5 as "5%".
				toReturn = toReturn + this.TickmarkPercentage.ToString("#0.#") + "%";
			}
			// Any other tick style gives just the label, "=" and the closing parenthesis.
			toReturn = toReturn + ")";
			return toReturn;
		}

		#endregion
	}
}
