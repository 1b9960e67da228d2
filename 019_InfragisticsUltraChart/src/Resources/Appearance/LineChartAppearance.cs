#region Using directives

using Infragistics.UltraChart.Shared.Styles;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.Drawing.Design;

#endregion


namespace Infragistics.UltraChart.Resources.Appearance
{
	#region LineChartAppearance

	/// <summary>
	/// The LineChartAppearance class holds information concerning the appearance of LineCharts.
	/// </summary>
	public class LineChartAppearance : ChartTypeAppearance
	{
		/// <summary>
		/// Constructor for a LineChartAppearance.
		/// </summary>
		public LineChartAppearance() {}

		/// <summary>
		/// Constructor for a LineChartAppearance.
		/// </summary>
		public LineChartAppearance( IChartComponent component) : base (component) {}

		/// <summary>
		/// Gets or sets the thickness of the axis lines in pixels.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_0")]
		public int Thickness { get { return this.lineThickness; } 
			// The value is validated before it is stored and the chart is refreshed. Line
			// appearance changes pass false as the first UpdateAll argument.
			set { ValidatePropertyInt( "Thickness", value, 0, DefaultConstants.DefaultColumnIndexMax); this.lineThickness = value; UpdateAll(false,true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeThickness() 
		{ 
			// Compares the field, not the property, so no validation or refresh is triggered while
			// the designer queries it.
			return this.lineThickness != DefaultConstants.DefaultLineChartLineThickness;
		}
		/// <summary>
		/// Resets the thickness of the line.
		/// </summary>
		public void ResetThickness() 
		{ 
			this.Thickness = DefaultConstants.DefaultLineChartLineThickness;
		}

		/// <summary>
		/// Gets or sets the LineCapStyle used to draw the start of the line.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_1")]
		public LineCapStyle StartStyle { get { return this.startStyle; } 
			// The cap style only affects how the line is drawn, so no layout-related flag is
			// raised.
			set { this.startStyle = value; UpdateAll(false,true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeStartStyle() 
		{ 
			return this.startStyle != DefaultConstants.DefaultLineChartStartStyle;
		}
		/// <summary>
		/// Resets the start style.
		/// </summary>
		public void ResetStartStyle() 
		{ 
			this.StartStyle = DefaultConstants.DefaultLineChartStartStyle;
		}

		/// <summary>
		/// Gets or sets the LineCapStyle used to draw the end of the line.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_2")]
		public LineCapStyle EndStyle { get { return this.endStyle; } 
			set { this.endStyle = value; UpdateAll(false,true); } }
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeEndStyle() 
		{ 
			return this.endStyle != DefaultConstants.DefaultLineChartEndStyle;
		}
		/// <summary>
		/// Resets the end style.
		/// </summary>
		public void ResetEndStyle() 
		{ 
			this.EndStyle = DefaultConstants.DefaultLineChartEndStyle;
		}

		/// <summary>
		/// Gets or sets the LineDrawStyle used to draw the line chart.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_3")]
		public LineDrawStyle DrawStyle { get { return this.drawStyle; } 
			set { this.drawStyle = value; UpdateAll(false,true); } }	
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeDrawStyle() 
		{ 
			return this.drawStyle != DefaultConstants.DefaultLineChartDrawStyle;
		}
		/// <summary>
		/// Resets the DrawStyle.
		/// </summary>
		public void ResetDrawStyle() 
		{ 
			this.DrawStyle = DefaultConstants.DefaultLineChartDrawStyle;
		}

		/// <summary>
		/// Gets or sets whether individual mid-point anchors are added to the line, or if line series just crosses the point.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_4")]
		public bool MidPointAnchors { get { return this.midPointAnchors; } 
			// Toggling anchors changes only drawing, so the same refresh flags as the other styles
			// are used.
			set { this.midPointAnchors = value; UpdateAll(false,true); } }	
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeMidPointAnchors() 
		{ 
			return this.midPointAnchors != DefaultConstants.DefaultLineChartMidPointAnchors;
		}
		/// <summary>
		/// Resets the MidPointAnchors flag.
		/// </summary>
		public void ResetMidPointAnchors() 
		{ 
			this.MidPointAnchors = DefaultConstants.DefaultLineChartMidPointAnchors;
		}

		/// <summary>
		/// Initial values match the constants used by the ShouldSerialize and Reset methods, so a
		/// new instance has nothing to save.
		/// </summary>
		int lineThickness							= DefaultConstants.DefaultLineChartLineThickness;
		LineCapStyle startStyle						= DefaultConstants.DefaultLineChartStartStyle;
		LineCapStyle endStyle						= DefaultConstants.DefaultLineChartEndStyle;
		LineDrawStyle drawStyle						= DefaultConstants.DefaultLineChartDrawStyle;
		bool midPointAnchors						= DefaultConstants.DefaultLineChartMidPointAnchors;
		/// <summary>
		/// Returns true if any of the property should be serialized.
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			// True when any single line setting differs from its default. Add every new
			// ShouldSerialize method here, or the parent will drop it.
			return this.ShouldSerializeDrawStyle() ||
				this.ShouldSerializeEndStyle() ||
				this.ShouldSerializeMidPointAnchors() ||
				this.ShouldSerializeStartStyle() ||
				this.ShouldSerializeThickness();
		}
	}

	#endregion
}
