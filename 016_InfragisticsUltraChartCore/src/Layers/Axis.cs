using System;
using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Shared.Events;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Appearance;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// Axis class, encapsulates one of two axis
	/// </summary>
	public class Axis:Layer
	{
		public Axis(IChartComponent component, ChartCore core, AxisNumber axisNumber) : base(component, core) { this.axisNumber = axisNumber; }
		// (default value) width of major tick in px
		public static int majorTickWidth = 5;
		// (default value) width of minor tick in px
		public static int minorTickWidth = 2;

		// axis number
		protected AxisNumber axisNumber;

		// line visibility
		public bool lineVisible = true;

		// Line
		public LineStyle lineStyle = new LineStyle();
		public int lineThickness = 1;
		public Color lineColor = Color.Black;

		// array of labels
		public object[] labelArray;

		// Label color, position, format string, 
		public LabelStyle labelStyle = new LabelStyle();
		public LabelStyle seriesLabelStyle = new LabelStyle();
		public string itemLabelFormat = "";
		public string seriesLabelFormat = "";
		public int interSeriesSpacing;
		public int interItemSpacing;

		// how the axis should be drawn
		public int drawingStyle;

		// major grids
		public LineStyle majorGridLineStyle = new LineStyle();
		public LineStyle minorGridLineStyle = new LineStyle();
		public Color majorGridLineColor = Color.Gray;
		public Color minorGridLineColor = Color.FromArgb(128, Color.Gray);
		public int majorGridLineThickness = 1;
		public int minorGridLineThickness = 1;

		// tick percentage
		public double tickPercentage = 2.5;
		public double tickInterval = 5;

		// if the axis is a DATE, these values represent the intial and finish date
		public DateTime startDate;
		public DateTime endDate;
		// time span
		public TimeSpan DateInterval;
		//number of skip ticks.
		public int DateSkipN;
		// specify which column to use for the date axis
		public int DateDataColumn;

		// offset label position
		public bool HorzVertLabelOffset;
		
		// graph span 1, use to determine axis width/height
		public int Span1;

		// graph span 2, use to determine axis width/height
		public int Span2;

		// use to set the axis span explicitly if there are multiple axes
		public int axisSpan = 0;

		// axis data properties
		public double DataMin;
		public double DataMax;

		// points that define the range on the Plot for our axis labels
		public Point StartPoint;
		public Point EndPoint;
		
		// start and end point for the line for drawing purposes
		public Point axisLineStart = new Point();
		public Point axisLineEnd = new Point();

		// width or height of the axis dependent on the orientation
		protected int widthOrHeight;
	
		public override ChartAppearance GetAppearance()
		{
			return axisNumber==AxisNumber.X_Axis ? component.GetChartAppearance(ChartAppearanceTypes.XAxis) : component.GetChartAppearance(ChartAppearanceTypes.YAxis);
		}

		/// <summary>
		/// Retrieves the appearance Span of this Axis which is width for horizontal and height for vertical
		/// </summary>
		/// <returns>int</returns>
		public int GetExtent()
		{
			AxisAppearance axisApp = (AxisAppearance)GetAppearance();
			if (axisApp != null)
			{
				// The appearance extent overrides any value given through SetExtent whenever an
				// appearance is present.
				widthOrHeight = axisApp.Extent;
			}
			return widthOrHeight;
		}

		/// <summary>
		/// Sets the width or height of the appearance for this Axis
		/// </summary>
		/// <param name="worh">int</param>
		public void SetExtent(int worh)
		{
			widthOrHeight = worh;
		}

		protected virtual void RetrieveAppearanceProperties()
		{
			AxisAppearance axisApp = (AxisAppearance)GetAppearance();
			if (axisApp == null)
				return;

			// Also update the width of the appearance that we are using
			widthOrHeight = axisApp.Extent;

			// transfer line parameters...
			if (axisApp.Visible)
				AddStyle (AxisStyle.AxisLineVisible);							
			else
				RemoveStyle (AxisStyle.AxisLineVisible);
			
			lineThickness = axisApp.LineThickness;
			lineColor = axisApp.LineColor;
			lineStyle.EndStyle = axisApp.LineEndCapStyle;
			lineStyle.DrawStyle = axisApp.LineDrawStyle;

			// major grid lines
			SetStyle (AxisStyle.MajorGridLineVisible, axisApp.MajorGridLines.Visible);			
			majorGridLineColor = System.Drawing.Color.FromArgb ((int)axisApp.MajorGridLines.AlphaLevel, axisApp.MajorGridLines.Color);
			majorGridLineStyle.DrawStyle = axisApp.MajorGridLines.DrawStyle;
			majorGridLineThickness = axisApp.MajorGridLines.Thickness;

			// minor grid lines
			SetStyle (AxisStyle.MinorGridLineVisible, axisApp.MinorGridLines.Visible);
			minorGridLineColor = System.Drawing.Color.FromArgb ((int)axisApp.MinorGridLines.AlphaLevel, axisApp.MinorGridLines.Color);
			minorGridLineStyle.DrawStyle = axisApp.MinorGridLines.DrawStyle;
			minorGridLineThickness = axisApp.MinorGridLines.Thickness;
		
			// labels
			labelStyle.Font = axisApp.Labels.Font;
			labelStyle.FontColor = axisApp.Labels.FontColor;		
			
			// label formatting
			itemLabelFormat = axisApp.Labels.ItemFormatString;
			seriesLabelFormat = axisApp.Labels.SeriesFormatString;

			seriesLabelStyle.Font = axisApp.Labels.Font;
			seriesLabelStyle.FontColor = axisApp.Labels.FontColor;
			
			// visibility
			SetStyle (AxisStyle.MajorLabelVisible, axisApp.Labels.Visible);
			SetStyle (AxisStyle.MinorLabelVisible, axisApp.Labels.Visible);

			// orientation
			labelStyle.Orientation = axisApp.Labels.Orientation;
		
			// tick
			tickInterval = axisApp.TickmarkInterval;
			tickPercentage = axisApp.TickmarkPercentage;	
			
			// TICK STYLE FLAGS
			switch (axisApp.TickmarkStyle)
			{
				// Other tick styles leave the tick flags as they were.
				case (AxisTickStyle.DataInterval):
					AddStyle (AxisStyle.TickStyleDataInterval);
					RemoveStyle (AxisStyle.TickStyleDataValue);
					RemoveStyle (AxisStyle.TickStylePercentage);
					break;
				case (AxisTickStyle.Percentage):
					AddStyle (AxisStyle.TickStylePercentage);
					RemoveStyle (AxisStyle.TickStyleDataInterval);
					RemoveStyle (AxisStyle.TickStyleDataValue);
					break;			
			}
			return;
		}	

		public override void FillSceneGraph(SceneGraph scene)
		{
			// call the parent's fill method
			base.FillSceneGraph (scene);
			
			// translate/rotate coordinates
			RetrieveAppearanceProperties();

			// need not to differentiate between lines for front and back
			if ((drawingStyle & AxisStyle.AxisLineVisible)>0)
			{
				Line axisLine = new Line (axisLineStart, axisLineEnd);
				axisLine.lineStyle = lineStyle;
				axisLine.drawColor = lineColor;
				// A hidden line is still added to the scene, but with zero thickness.
				if (lineVisible)
					axisLine.drawThickness = lineThickness;
				else
					axisLine.drawThickness = 0;
				// add axis
				scene.Add (axisLine);
			}

			if ((drawingStyle & AxisStyle.OrientationVertical)>0)
				labelStyle.Orientation = TextOrientation.Vertical;
			if ((drawingStyle & AxisStyle.DockingStyleLeft)>0)
				labelStyle.HorizontalAlign = StringAlignment.Far;
			if ((drawingStyle & AxisStyle.DockingStyleRight)>0)
			{
				labelStyle.HorizontalAlign = StringAlignment.Near;
				// Right- and top-docked axes take Span2 as their span; others keep the current
				// axisSpan.
				axisSpan = Span2;
			}
			if ((drawingStyle & AxisStyle.DockingStyleTop)>0)
			{
				labelStyle.HorizontalAlign = StringAlignment.Far;
				axisSpan = Span2;
			}
			if ((drawingStyle & AxisStyle.DockingStyleBottom)>0)
				labelStyle.HorizontalAlign = StringAlignment.Near;
		}

		/// <summary>
		/// Style manipulation methods
		/// </summary>
		/// <param name="st"></param>
		public void AddStyle (int st) { drawingStyle |= st; }
		public void RemoveStyle (int st) { drawingStyle &= ~st; }		
		public void SetStyle (int st) { drawingStyle = st; }
		public void SetStyle (int st, bool styleFlag) 
		{ 
			if (styleFlag) AddStyle (st);
			else RemoveStyle (st);				
		}

		/// <summary>
		/// Label manipulation methods
		/// </summary>
		/// <param name="list"></param>
		public void SetLabels (object[] list) { labelArray = list; }
		public object[] GetLabels () { return labelArray; }
		
		/// <summary>
		/// Data point methods
		/// </summary>
		/// <returns></returns>
		public static Point DataToPointLinearPlane (double dataHorzMin, double dataHorzMax, double dataVertMin, double dataVertMax, Point leftTop, Point bottomRight, double dataHorz, double dataVert)
		{
			Point pt = new Point ();
			// linear plane y calculation
			Point p1 = new Point (leftTop.X, bottomRight.Y);
			Point p2 = bottomRight;
			// linear plane x calculation
			Point q1 = p1;
			Point q2 = leftTop;

			// consider cartesian coordinates; start point is lower left corner
			pt.X = DataToPointLinearHorizontal (dataHorzMin, dataHorzMax, p1, p2, dataHorz).X;
			pt.Y = DataToPointLinearVertical (dataVertMin, dataVertMax, q1, q2, dataVert).Y;

			return (pt);
		}

		/// <summary>
		/// linear plane y calculation
		/// </summary>
		/// <param name="dataMin"></param>
		/// <param name="dataMax"></param>
		/// <param name="p1"></param>
		/// <param name="p2"></param>
		/// <param name="ithData"></param>
		/// <returns></returns>
		public static Point DataToPointLinearVertical (double dataMin, double dataMax, Point p1, Point p2, double ithData)
		{
			Point pt = new Point ();
			pt.X = p1.X;
			double diff = dataMax - dataMin;
			// A zero range is replaced by a tiny divisor so equal min and max do not divide by
			// zero; values off the minimum then map far outside the plot.
			if (diff == 0) {
				diff = 0.0000001;
			}

			// Screen y decreases as data grows. Example: range 0..100, p1.Y=200, p2.Y=0, value 25
			// gives 200-50=150.
			pt.Y = p1.Y - (int)((Math.Abs(p2.Y-p1.Y)*(ithData-dataMin))/Math.Abs(diff));

			return (pt);
		}

		/// <summary>
		/// linear plane x calculation
		/// </summary>
		/// <param name="dataMin"></param>
		/// <param name="dataMax"></param>
		/// <param name="p1"></param>
		/// <param name="p2"></param>
		/// <param name="ithData"></param>
		/// <returns></returns>
		public static Point DataToPointLinearHorizontal (double dataMin, double dataMax, Point p1, Point p2, double ithData)
		{
			Point pt = new Point ();
			double diff = dataMax - dataMin;
			if (diff == 0) {
				diff = 0.0000001;
			}

			// Example: range 0..10, x from 0 to 400, value 5 gives 200. The result is truncated to
			// int.
			pt.X = p1.X + (int)((Math.Abs(p2.X-p1.X)*(ithData-dataMin))/Math.Abs(diff));
			pt.Y = p1.Y;

			return (pt);
		}
		
		/// <summary>
		/// For precision drawing methods.
		/// </summary>
		/// <param name="dataHorzMin"></param>
		/// <param name="dataHorzMax"></param>
		/// <param name="dataVertMin"></param>
		/// <param name="dataVertMax"></param>
		/// <param name="leftTop"></param>
		/// <param name="bottomRight"></param>
		/// <param name="dataHorz"></param>
		/// <param name="dataVert"></param>
		/// <returns></returns>
		public static PointF DataToPointLinearPlaneF (double dataHorzMin, double dataHorzMax, double dataVertMin, double dataVertMax, Point leftTop, Point bottomRight, double dataHorz, double dataVert)
		{
			PointF pt = new PointF ();
			// linear plane y calculation
			PointF p1 = new PointF (leftTop.X, bottomRight.Y);
			PointF p2 = bottomRight;
			// linear plane x calculation
			PointF q1 = p1;
			PointF q2 = leftTop;

			// consider cartesian coordinates; start point is lower left corner
			pt.X = DataToPointLinearHorizontalF (dataHorzMin, dataHorzMax, p1, p2, dataHorz).X;
			pt.Y = DataToPointLinearVerticalF (dataVertMin, dataVertMax, q1, q2, dataVert).Y;

			return (pt);
		}

		/// <summary>
		/// linear plane y calculation
		/// </summary>
		/// <param name="dataMin"></param>
		/// <param name="dataMax"></param>
		/// <param name="p1"></param>
		/// <param name="p2"></param>
		/// <param name="ithData"></param>
		/// <returns></returns>
		public static PointF DataToPointLinearVerticalF (double dataMin, double dataMax, PointF p1, PointF p2, double ithData)
		{
			double diff = dataMax - dataMin;
			if (diff == 0) {
				diff = 0.0000001;
			}

			// Same mapping as the integer version but without truncation, for sub-pixel drawing.
			float val = (float)( Math.Abs(p2.Y-p1.Y)*(ithData-dataMin) / Math.Abs(diff));

			return new PointF (p1.X, p1.Y - val);
		}

		/// <summary>
		/// linear plane x calculation
		/// </summary>
		/// <param name="dataMin"></param>
		/// <param name="dataMax"></param>
		/// <param name="p1"></param>
		/// <param name="p2"></param>
		/// <param name="ithData"></param>
		/// <returns></returns>
		public static PointF DataToPointLinearHorizontalF (double dataMin, double dataMax, PointF p1, PointF p2, double ithData)
		{
			PointF pt = new PointF ();
			double diff = dataMax - dataMin;
			if (diff == 0) {
				diff = 0.0000001;
			}

			pt.X = p1.X + (float)((Math.Abs(p2.X-p1.X)*(ithData-dataMin))/Math.Abs(diff));
			pt.Y = p1.Y;

			return (pt);
		}
		
		public static double DataToDoubleLinear (double dataMin, double dataMax, double p1, double p2, double ithData)
		{
			// Unlike the point mappings this has no zero-range guard and uses the absolute offset,
			// so values below the minimum map as far as those above.
			double valueAsDouble = Math.Abs(p2-p1)*Math.Abs(ithData-dataMin)/Math.Abs(dataMax-dataMin);
			return (valueAsDouble);
		}
		
		public static Point AngularToCartesian (Point center, double radius, double theta)
		{
			Point p = new Point ();
			p.X = center.X + (int)(radius*Math.Cos(theta));
			// With screen y pointing down, a positive theta turns clockwise on screen.
			p.Y = center.Y + (int)(radius*Math.Sin(theta));

			return (p);
		}

		public static Point AngularToCartesianReverse (Point center, double radius, double theta)
		{
			Point p = new Point ();
			p.X = center.X + (int)(radius*Math.Sin(theta));
			p.Y = center.Y + (int)(radius*Math.Cos(theta));

			return (p);
		}

		public static double DataToAngleLinear (double dataMin, double dataMax, double thetaMin, double thetaMax, double ithData)
		{
			// Scales ithData itself by the angle range per data unit; neither thetaMin nor dataMin
			// is used as an offset.
			double theta = (thetaMax-thetaMin)*ithData/(dataMax-dataMin);
			return theta;
		}

		public static int SetDataItemLinear (int itemCount, 
			int inSetCount,
			int interSeriesSpacing,
			int interBarSpacing,
			int totalWidth,
			int ithItem)
		{
			int x;
			int dataGroup;
			int dataSetWithinGroup;	
			double width;
			double offsetToThisBar;
			double offsetFromLastBar;
			
			// width of a data item
			width = SetDataItemWidth(itemCount, 
				inSetCount, 
				interSeriesSpacing, 
				interBarSpacing, 
				totalWidth);		

			if(inSetCount == 0)
			{
				inSetCount = 1;	 // obviate a divide by zero situation
			}

			// the particular data set group (i.e. the x axis point) to which this iteration relates
			dataGroup = (int)(Math.Floor((double)(ithItem/inSetCount)));

			// offset distance to the left start of the bar
			offsetToThisBar = (interSeriesSpacing*dataGroup+interBarSpacing * (inSetCount-1)*dataGroup+ithItem)*width;			

			// which item out of the group of items that make up an x axis point
			dataSetWithinGroup = (ithItem%inSetCount);

			// the offset of the actual bar
			// offset from the left start of the bar
			offsetFromLastBar = width*interBarSpacing*dataSetWithinGroup;

			x =  (int)(offsetToThisBar + offsetFromLastBar);
			
			return x;
		}
		
		public static int SetDataSetLinear (int itemCount, 
			int inSetCount,
			int interSeriesSpacing,
			int interBarSpacing,
			int totalWidth,
			int ithItem)
		{
			int x;
			int dataGroup;
			double width;
			double offsetToThisBar;
			
			// width of a data item
			width = SetDataItemWidth(itemCount, 
				inSetCount, 
				interSeriesSpacing, 
				interBarSpacing, 
				totalWidth);		

			if(inSetCount == 0)
			{
				inSetCount = 1;	 // obviate a divide by zero situation
			}
			
			// the particular data set group (i.e. the x axis point) to which this iteration relates
			dataGroup = (int)(Math.Floor((double)(ithItem/inSetCount)));

			// offset distance to the left start of the bar
			offsetToThisBar = (interSeriesSpacing*dataGroup+interBarSpacing * (inSetCount-1)*dataGroup+ithItem)*width;			

			x =  (int)offsetToThisBar;
			
			return x;
		}

		public static double SetDataItemWidth(int itemCount, 
			int inSetCount,
			int interSeriesSpacing,
			int interBarSpacing,
			int totalWidth)
		{		
			if(inSetCount == 0)
			{
				inSetCount = 1;
			}

			// Integer division, so leftover items not filling a whole group do not count as a
			// group.
			double numberOfDataItemGroups = itemCount/inSetCount;

			// just for info
			// one interSeriesSpacing for each set of data items that make up one x axis point
			double totalInterSeriesSpacing = (double)interSeriesSpacing * (numberOfDataItemGroups - 1.0);
			// interBarSpacing * (number of data item bars in a group - 1) * (how many data item groups)
			double totalInterBarSpacing = (double)interBarSpacing * (inSetCount-1) * numberOfDataItemGroups;

			// Total width measured in bar widths. Example: 6 items in sets of 3, series spacing 2,
			// bar spacing 1 gives 2+4+6=12, so width 240 yields 20 px per bar.
			double totalNumberOfBarsPlusSpacing = totalInterSeriesSpacing + totalInterBarSpacing + (double)itemCount;

			// just in case...
			if(totalNumberOfBarsPlusSpacing == 0)
			{
				totalNumberOfBarsPlusSpacing = 1.0;
			}

			double valueToReturn = ((double)totalWidth) / totalNumberOfBarsPlusSpacing;
			
			return valueToReturn;
		}
		
		public static float DateDataDateLinear (DateTime startDate, 
			DateTime endDate, 
			float totalWidth,
			DateTime ithData)
		{
			float positionVal = 0;
			long startTicks = startDate.Ticks;
			long endTicks = endDate.Ticks;
			long dataTicks = ithData.Ticks;
			long axislength = endTicks-startTicks;
			if(axislength == 0)
				return 0;
			// Tick offsets are scaled into totalWidth; dates outside start..end fall outside
			// 0..totalWidth. Equal start and end dates put every date at 0.
			positionVal = (dataTicks-startTicks) * (totalWidth ) / axislength;

			return positionVal;
		}		
		
		public static Color Data2ColorLinear(Color startColor,
			Color endColor,
			double dataMax,
			double dataMin,
			double val)
		{
			// if the color's are the same or the max's approximately the same return start color
			if((startColor.Equals(endColor))
				|| (dataMax == dataMin))
			{
				return (startColor);
			}
			
			// get the distance between the two colors
			int colorDistance = (int) Math.Floor(Math.Sqrt(
				(float)((endColor.R - startColor.R) * (endColor.R - startColor.R)
				+ (endColor.G - startColor.G) * (endColor.G - startColor.G)
				+ (endColor.B - startColor.B) * (endColor.B - startColor.B))));

			// same color components, nothing to interpolate
			if (colorDistance == 0)
			{
				return (startColor);
			}
			
			// get the vertical distance between the two colors
			double verticalDistance = (val - dataMin) / (dataMax - dataMin);

			// Values outside dataMin..dataMax extrapolate past the end colours; the clamps below
			// keep each channel within 0..255.
			int targetColorDistance = (int)((double)colorDistance * verticalDistance);
			
			// get the differentials for the different values
			int redValue = (int)startColor.R 
				+ (targetColorDistance * ((int)endColor.R - (int)startColor.R) / colorDistance);
			int greenValue = (int) startColor.G
				+ (targetColorDistance * ((int)endColor.G - (int)startColor.G) / colorDistance);
			int blueValue = (int) startColor.B
				+ (targetColorDistance * ((int)endColor.B - (int)startColor.B) / colorDistance);
			
			// make sure we don't get to high with any given value
			redValue = redValue > 255 ? 255 : redValue;
			greenValue = greenValue > 255 ? 255 : greenValue;
			blueValue = blueValue > 255 ? 255 : blueValue;			
			
			// make sure we don't go below 0
			redValue = redValue < 0 ? 0 : redValue;
			greenValue = greenValue < 0 ? 0 : greenValue;
			blueValue = blueValue < 0 ? 0 : blueValue;
			
			// get a new desired color
			Color desiredColor = Color.FromArgb((int)startColor.A, redValue, greenValue, blueValue);
			return (desiredColor);
		}		
	}
}
