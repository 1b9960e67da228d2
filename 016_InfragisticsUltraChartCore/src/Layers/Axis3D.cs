/*
 * Holds the settings for one axis of a 3D chart and turns them into scene primitives.
 * FillSceneGraph first calls RetrieveAppearanceProperties, which reads the AxisAppearance chosen
 * by axisNumber through GetAppearance. It copies that appearance's line, grid, label and tick
 * settings into fields and into the drawingStyle bit mask. The axis line and the label alignment
 * are then derived from those bits, so the bits that RetrieveAppearanceProperties manages, such as
 * AxisLineVisible, are overwritten whenever an appearance is found. DrawSpan and DrawLabel add
 * grid lines and labels at points a caller supplies, and the static helpers map data values
 * linearly into 3D positions.
 */
using System;
using System.Drawing;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// Class that represents an axis in a 3D chart 
	/// and is able to draw itself to the SceneGraph.
	/// </summary>
	/// 
	public class Axis3D : ChartLayer3D
	{
		/// <summary>
		/// The axisNumber given here decides which appearance GetAppearance looks up.
		/// </summary>
		public Axis3D(IChartComponent component, ChartCore core, AxisNumber axisNumber) : base(component, core) { this.axisNumber = axisNumber; }
		public int ItemCount;
		public int InsetCount;
		public int InterSeriesSpacing;
		public int InterBarSpacing;

		/// <summary>
		/// Static, so a change to either tick width is seen by every Axis3D instance.
		/// </summary>
		public static int majorTickWidth = 5;
		public static int minorTickWidth = 2;

		public Infragistics.UltraChart.Resources.Appearance.AxisAppearance appearance = null;
        public Vector3D StartPoint;
		public Vector3D EndPoint;
		public float DataMin;
		public float DataMax;
		public float SpanStart1;
		public float SpanEnd1;
		public Vector3D SpanPlane1;
		public LabelStyle labelStyle;
		public String labelFormat;
		public Vector3D Spacer;
		public Object[] StrLabels = null;
		public LineStyle    lineStyle = new LineStyle();
		public int	     lineThickness;
		public Color		lineColor;
		public Object[] labelArray = null;
		public LabelStyle seriesLabelStyle = new LabelStyle();
		public String itemLabelFormat;
		public String seriesLabelFormat;
		public int interItemSpacing;
		/// <summary>
		/// Bit mask of AxisStyle flags; AddStyle, RemoveStyle and SetStyle change it, and
		/// FillSceneGraph tests it with bitwise AND.
		/// </summary>
		public int drawingStyle;
		public LineStyle	majorGridLineStyle = new LineStyle();
		public LineStyle	minorGridLineStyle = new LineStyle();
		public Color		majorGridLineColor;
		public Color		minorGridLineColor;
		public int majorGridLineThickness;
		public int	minorGridLineThickness;
		public double	tickPercentage;
		public double	tickInterval;
		public DateTime	startDate;
		public DateTime	endDate;
		public TimeSpan	DateInterval;
		public int	DateSkipN;
		public int 	DateDataColumn;
		protected AxisNumber	axisNumber;
		public int Span1;
		public int Span2;
		//For Axis Item Offset/ChartArea location
		public int axisSpan;
		public Point axisLineStart;
		public Point axisLineEnd;

		/// <summary>
		/// Last known extent, set by SetExtent or refreshed from the appearance's Extent by
		/// GetExtent and RetrieveAppearanceProperties.
		/// </summary>
		protected int			widthOrHeight;

		public override void FillSceneGraph(SceneGraph scene)
		{
			// Must run first, because the axis line check below reads the AxisLineVisible bit that
			// this call sets or clears from the appearance.
			RetrieveAppearanceProperties();
			if((drawingStyle & AxisStyle.AxisLineVisible) > 0)
			{
				Line3D axisLine1 = new Line3D(StartPoint, EndPoint);
				axisLine1.lineStyle = lineStyle;
				axisLine1.drawColor = lineColor;
				axisLine1.drawThickness = lineThickness;
				scene.Add(axisLine1);
			}
			// Orientation and docking flags are tested independently, so if several are set the
			// later branch wins: horizontal overrides vertical, and bottom alignment overrides
			// top, right or left.
			if((this.drawingStyle & AxisStyle.OrientationVertical) > 0)
			{
				this.labelStyle.Orientation = TextOrientation.VerticalLeftFacing;
			}
			if((this.drawingStyle & AxisStyle.OrientationHorizontal) > 0)
			{
				this.labelStyle.Orientation = TextOrientation.Horizontal;
			}

			if((this.drawingStyle & AxisStyle.DockingStyleLeft) > 0)
			{
				this.labelStyle.HorizontalAlign = 	StringAlignment.Far;
			}

			if((this.drawingStyle & AxisStyle.DockingStyleRight) > 0)
			{
				this.labelStyle.HorizontalAlign = 	StringAlignment.Near;
				// Right and top docking take Span2 as axisSpan; for left and bottom docking
				// axisSpan keeps whatever value it already had.
				this.axisSpan = this.Span2;
			}

			if((this.drawingStyle & AxisStyle.DockingStyleTop) > 0)
			{
				this.labelStyle.HorizontalAlign = 	StringAlignment.Far;
				this.axisSpan = this.Span2;
			}

			if((this.drawingStyle & AxisStyle.DockingStyleBottom) > 0)
			{
				this.labelStyle.HorizontalAlign = 	StringAlignment.Near;
			}
		}

		/// <summary>
		/// Draws a line corresponding to the value of the tick. 
		/// </summary>
		/// <param name="scene">SceneGraph</param>
		/// <param name="ithPoint">Vector3D</param>
		public void DrawSpan(SceneGraph scene, Vector3D ithPoint)
		{
			// One end lies SpanStart1 units from ithPoint along the reversed SpanPlane1 and the
			// other SpanEnd1 units along SpanPlane1, so the line crosses the tick point; it always
			// uses the major grid line settings.
			Vector3D SpanPlane2 = new Vector3D(SpanPlane1).Reverse();
			Vector3D Span1Point = Vector3D.Add(ithPoint, Vector3D.Scale(SpanStart1, SpanPlane2));
			Vector3D Span2Point = Vector3D.Add(ithPoint, Vector3D.Scale(SpanEnd1, SpanPlane1));
			Line3D spanLine = new Line3D(Span1Point, Span2Point);
			spanLine.drawThickness = this.majorGridLineThickness;
			spanLine.lineStyle = this.majorGridLineStyle;
			spanLine.drawColor = this.majorGridLineColor;
			
			scene.Add(spanLine);
		}


		/// <summary>
		/// Creates a Text3D object
		/// </summary>
		/// <param name="scene">SceneGraph</param>
		/// <param name="ithPoint">Vector3D</param>
		/// <param name="value">object</param>
		public void DrawLabel(SceneGraph scene, Vector3D ithPoint, Object value)
		{
			// Spacer offsets the label from the tick point; value must not be null, since ToString
			// is called on it.
			Vector3D addPoint = Vector3D.Add(ithPoint, Spacer);
			scene.Add(new Text3D(addPoint, value.ToString(), labelStyle));
		}

		/// <summary>
		/// Interpolates between startPoint and endPoint by the fraction of ithData within the data
		/// range: with dataMin 0, dataMax 10 and ithData 5 the fraction is 0.5 and the result is
		/// the midpoint, while values outside the range land beyond either end.
		/// </summary>
		public static Vector3D AxisDataPointLinear3D(Vector3D startPoint, Vector3D endPoint, 
			float dataMin, float dataMax, float ithData)
		{
			Vector3D result = new Vector3D();
			// Each axis step keeps its sign, so the point moves from startPoint toward endPoint
			// on every axis. When dataMin equals dataMax the divisor is
			// zero, and the float result is infinity or NaN rather than an exception.
			float percentile = (ithData - dataMin) / ((float)Math.Abs(dataMax - dataMin));
			result.x = startPoint.x + (endPoint.x - startPoint.x) * percentile;
			result.y = startPoint.y + (endPoint.y - startPoint.y) * percentile;
			result.z = startPoint.z + (endPoint.z - startPoint.z) * percentile;
			return result;
		}

		/// <summary>
		/// Column index xCurr feeds x, the value yVal feeds y and row index zCurr feeds z; each
		/// goes through Axis.DataToDoubleLinear with its data range and a range from 0 to the
		/// matching volume component.
		/// </summary>
		public static Vector3D DataTo3DLinearSpace(Vector3D volume, double yMin, 
			double yMax, double yVal, IChartData data, int xCurr, int zCurr)
		{
			//convert data row->z volume
			float x = (float)Axis.DataToDoubleLinear(0, data.GetColumnCount()-1, 0.0, volume.x, xCurr);
			float y = (float)Axis.DataToDoubleLinear(yMin, yMax, 0.0, volume.y, yVal);
			float z = (float)Axis.DataToDoubleLinear(0, data.GetRowCount()-1, 0.0, volume.z, zCurr);
			return new Vector3D(x, y, z);
		}

		/// <summary>
		/// Converts the ithData value into a linear space position.
		/// </summary>
		/// <param name="volume"></param>
		/// <param name="dataMin"></param>
		/// <param name="dataMax"></param>
		/// <param name="dataX"></param>
		/// <param name="dataY"></param>
		/// <param name="dataZ"></param>
		/// <returns></returns>
		public static Vector3D DataTo3DLinearSpace1(Vector3D volume, 
			Vector3D dataVolMin, Vector3D dataVolMax, float dataX, float dataY, float dataZ)
		{
			// Same mapping as DataTo3DLinearSpace, but each axis takes its data range from the
			// matching component of dataVolMin and dataVolMax instead of from column and row
			// counts.
			float x = (float)Axis.DataToDoubleLinear(dataVolMin.x, dataVolMax.x, 0.0, volume.x, dataX);
			float y = (float)Axis.DataToDoubleLinear(dataVolMin.y, dataVolMax.y, 0.0, volume.y, dataY);
			float z = (float)Axis.DataToDoubleLinear(dataVolMin.z, dataVolMax.z, 0.0, volume.z, dataZ);
			return new Vector3D(x, y, z);
		}
		/// <summary>
		/// Retrieves the width of an axis.
		/// </summary>
		/// <returns>The width of the axis.</returns>
		public int GetExtent()
		{
			// When an appearance is found its Extent replaces the stored value, so a width set
			// through SetExtent is returned only while GetAppearance yields null.
			AxisAppearance ap = (AxisAppearance)this.GetAppearance();
			if(ap != null)
			{
				this.widthOrHeight = ap.Extent;
			}
			return this.widthOrHeight;
		}
		/// <summary>
		/// Sets the width of an axis.
		/// </summary>
		/// <param name="worh">The width of the axis.</param>

		public void SetExtent(int worh)
		{
			widthOrHeight = worh;
		}

		protected virtual void RetrieveAppearanceProperties()
		{
			AxisAppearance ap = (AxisAppearance)this.GetAppearance();
			// Without an appearance every field and style bit keeps its previous value.
			if(ap == null)
				return;
			this.widthOrHeight = ap.Extent;
			#region AxisAppearance
			if(ap.Visible)
			{
				this.AddStyle(AxisStyle.AxisLineVisible);
			}
			else
			{
				this.RemoveStyle(AxisStyle.AxisLineVisible);
			}

			this.lineThickness = ap.LineThickness;
			this.lineColor = ap.LineColor;
			this.lineStyle.EndStyle = ap.LineEndCapStyle;
			this.lineStyle.DrawStyle = ap.LineDrawStyle; 
			#endregion

			#region AxisGridLineAppearance
			if(ap.MajorGridLines.Visible)
			{
				this.AddStyle(AxisStyle.MajorGridLineVisible);
			}
			else
			{
				this.RemoveStyle(AxisStyle.MajorGridLineVisible);
			}
			// The alpha level replaces the alpha channel of the configured grid colour.
			this.majorGridLineColor = Color.FromArgb((int)ap.MajorGridLines.AlphaLevel, ap.MajorGridLines.Color);
			this.majorGridLineStyle.DrawStyle = ap.MajorGridLines.DrawStyle;
			this.majorGridLineThickness = ap.MajorGridLines.Thickness;
				
			if(ap.MinorGridLines.Visible)
			{
				this.AddStyle(AxisStyle.MinorGridLineVisible);
			}
			else
			{
				this.RemoveStyle(AxisStyle.MinorGridLineVisible);
			}
			this.minorGridLineColor = Color.FromArgb((int)ap.MinorGridLines.AlphaLevel, ap.MinorGridLines.Color);
			this.minorGridLineStyle.DrawStyle = ap.MinorGridLines.DrawStyle;
			this.minorGridLineThickness = ap.MinorGridLines.Thickness;
				
			#endregion

			#region AxisLabelAppearance
			this.labelStyle.Font = ap.Labels.Font;
			this.labelStyle.FontColor = ap.Labels.FontColor;
			this.itemLabelFormat = ap.Labels.ItemFormatString;
			this.seriesLabelFormat = ap.Labels.SeriesFormatString;
			this.seriesLabelStyle.Font = ap.Labels.Font;
			this.seriesLabelStyle.FontColor = ap.Labels.FontColor;
			// One Visible flag drives both the major and the minor label bits.
			if(ap.Labels.Visible)
			{
				this.AddStyle(AxisStyle.MajorLabelVisible);
				this.AddStyle(AxisStyle.MinorLabelVisible);
			}
			else
			{
				this.RemoveStyle(AxisStyle.MajorLabelVisible);
				this.RemoveStyle(AxisStyle.MinorLabelVisible);
			}
				
			#endregion

			#region AxisTickAppearance
			this.tickInterval = ap.TickmarkInterval;
			this.tickPercentage = ap.TickmarkPercentage;
			// Only DataInterval and Percentage change the tick bits; any other tick style leaves
			// them as they were, and TickStyleDataValue is only ever cleared here.
			switch(ap.TickmarkStyle)
			{
				case AxisTickStyle.DataInterval:
					this.AddStyle(AxisStyle.TickStyleDataInterval);
					this.RemoveStyle(AxisStyle.TickStyleDataValue);
					this.RemoveStyle(AxisStyle.TickStylePercentage);
					break;
				case AxisTickStyle.Percentage:
					this.AddStyle(AxisStyle.TickStylePercentage);
					this.RemoveStyle(AxisStyle.TickStyleDataInterval);
					this.RemoveStyle(AxisStyle.TickStyleDataValue);
					break;
			}
			#endregion
		}

		/// <summary>
		/// Sets the given bits and leaves the others unchanged; RemoveStyle clears them the same
		/// way.
		/// </summary>
		public void AddStyle(int st)
		{
			drawingStyle |= st;
		}

		public void RemoveStyle(int st)
		{
			drawingStyle &= ~st;
		}

		/// <summary>
		/// Replaces the whole mask, dropping every flag not present in st.
		/// </summary>
		public void SetStyle(int st)
		{
			this.drawingStyle = st;
		}
		public void SetStyle(int st, bool styleFlag)
		{
			if(styleFlag)
				this.AddStyle(st);
			else
				this.RemoveStyle(st);
		}
		public void SetLabels(String[] list)
		{
			// Stores the array reference itself, so later changes to the caller's array show
			// through GetLabels.
			labelArray = list;
		}
		public Object[] GetLabels()
		{
			return labelArray;
		}

		public override ChartAppearance GetAppearance()
		{
			// X_Axis and Y_Axis map to their own appearances; any other AxisNumber falls through
			// to the Y2_Axis appearance.
			if(this.axisNumber == Shared.Styles.AxisNumber.X_Axis)
				return this.component.GetChartAppearance(ChartAppearanceTypes.X_Axis);
			else if (this.axisNumber == Shared.Styles.AxisNumber.Y_Axis)
				return this.component.GetChartAppearance(ChartAppearanceTypes.Y_Axis);
			else
				return this.component.GetChartAppearance(ChartAppearanceTypes.Y2_Axis);
		}
		
	}
}
