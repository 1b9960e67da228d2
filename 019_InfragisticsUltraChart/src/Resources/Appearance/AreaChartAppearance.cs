using System;
using System.ComponentModel;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Summary description for AreaChartAppearance.
	/// </summary>
	public class AreaChartAppearance : ChartTypeAppearance
	{
		#region Private or protected member variables

		/// <summary>
		/// Each field starts at its default, so ShouldSerialize reports false until a value is
		/// changed.
		/// </summary>
		private int lineThickness = DefaultConstants.DefaultAreaChartLineThickness;
		private LineCapStyle startStyle = DefaultConstants.DefaultAreaChartStartStyle;
		private LineCapStyle endStyle = DefaultConstants.DefaultAreaChartEndStyle;
		private LineDrawStyle drawStyle = DefaultConstants.DefaultAreaChartDrawStyle;
		private bool midPointAnchors = DefaultConstants.DefaultAreaChartMidPointAnchors;
		
		#endregion

		#region Constructors and Destructors

		/// <summary>
		/// Constructor for the AreaChartAppearance class
		/// </summary>
		public AreaChartAppearance() : base()
		{
		}

		/// <summary>
		/// Constructor for the AreaChartAppearance class for a particular chart component.
		/// </summary>
		/// <param name="component">Can be not be null.</param>
		public AreaChartAppearance(IChartComponent component) : base(component)
		{
		}

		#endregion

		#region Methods and Properties
		/// <summary>
		/// Set and get the line thickness for all lines in an area chart.  
		/// Line thickness can range from 1 to the maximum line thickness.
		/// </summary>
		/// <exception cref="ArgumentOutOfRangeException">value is above the maximum or less than one</exception>
		[LocalizedDescription("SR_0")]
		[NotifyParentProperty(true)]
		public int LineThickness 
		{
			// Changes here redraw without resizing, since line styles do not change the chart
			// layout.
			get {return this.lineThickness;}
			set 
			{
				// Minimum is 1, so an area line cannot be hidden with zero thickness, unlike an
				// axis line, which allows 0.
				ValidatePropertyInt("LineThickness", value, 1, DefaultConstants.DefaultLineLineThicknessMax);	
				this.lineThickness = value;
				// Runs only after validation has passed, so a rejected value neither changes the
				// field nor triggers a redraw.
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeLineThickness() {return (!(this.lineThickness == DefaultConstants.DefaultAreaChartLineThickness));}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetLineThickness() {LineThickness = DefaultConstants.DefaultAreaChartLineThickness;}

		/// <summary>
		/// Set and get the start cap style for all lines
		/// </summary>
		[LocalizedDescription("SR_1")]
		[NotifyParentProperty(true)]
		public LineCapStyle LineStartCapStyle 
		{
			get {return this.startStyle;}
			set 
			{
				this.startStyle = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeLineStartCapStyle() {return (!(this.startStyle == DefaultConstants.DefaultAreaChartStartStyle));}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetLineStartCapStyle() {LineStartCapStyle = DefaultConstants.DefaultAreaChartStartStyle;}

		/// <summary>
		/// Set and get the end cap style for all lines
		/// </summary>
		[LocalizedDescription("SR_2")]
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
		protected bool ShouldSerializeLineEndCapStyle() {return (!(this.endStyle == DefaultConstants.DefaultAreaChartEndStyle));}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetLineEndCapStyle() {LineEndCapStyle = DefaultConstants.DefaultAreaChartEndStyle;}

		/// <summary>
		/// Set and get the draw style for all lines
		/// </summary>
		[LocalizedDescription("SR_3")]
		[NotifyParentProperty(true)]
		public LineDrawStyle LineDrawStyle 
		{
			get {return this.drawStyle;}
			set 
			{
				// The designer finds the Reset and ShouldSerialize helpers by the property name,
				// so they must be named after LineDrawStyle; the helpers below use DrawStyle.
				this.drawStyle= value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeDrawStyle() {return (!(this.drawStyle == DefaultConstants.DefaultAreaChartDrawStyle));}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetDrawStyle() {LineDrawStyle = DefaultConstants.DefaultAreaChartDrawStyle;}
		
		/// <summary>
		/// Set and get whether to show anchors at every data point along a line.
		/// </summary>
		[LocalizedDescription("SR_4")]
		[NotifyParentProperty(true)]
		public bool MidPointAnchors 
		{
			get {return this.midPointAnchors;}
			set 
			{
				// Anchors drawn at every data point, not only at the line ends.
				this.midPointAnchors = value;
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeMidPointAnchors() {return (!(this.midPointAnchors == DefaultConstants.DefaultAreaChartMidPointAnchors));}
		/// <summary>
		/// Helper method for the property browser
		/// </summary>
		public void ResetMidPointAnchors() {MidPointAnchors = DefaultConstants.DefaultAreaChartMidPointAnchors;}
		

		/// <summary>
		/// The private method that determines whether to serialize the to a file
		/// </summary>
		/// <returns></returns>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize() 
		{
			// True if any one property differs from its default, so the whole section is written
			// out when at least one value has changed.
			return (ShouldSerializeDrawStyle() || ShouldSerializeLineEndCapStyle() || ShouldSerializeLineStartCapStyle() 
				|| ShouldSerializeLineThickness() || ShouldSerializeMidPointAnchors());
		}

		#endregion
	}
}
