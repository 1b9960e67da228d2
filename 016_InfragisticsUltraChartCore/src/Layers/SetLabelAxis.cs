/*
 * Builds the scene-graph primitives for a category axis whose positions come from set labels or
 * dates rather than from a numeric scale. The constructor fixes the axis kind and picks default
 * label styles and formats. FillSceneGraph lets the base axis add its output first. For set or
 * continuous data it then walks each set and each item in it, adding series labels, item labels,
 * ticks and grid lines at positions from Axis.SetDataItemLinear. For date data it steps either
 * through a date column's rows or through a date range by an interval. Label text comes from
 * filling ChartCore.Environment with the current label, value and render location before
 * LabelFormatter.ReplaceKeywords expands the label format.
 */
using System;
using System.Drawing;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Style;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance ;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// When the data has a string label in the column or row header, the SetLabelAxis is used to draw item or series labels.
	/// </summary>
	public class SetLabelAxis : Axis
	{
		/// <summary>
		/// Chooses which layout FillSceneGraph uses: set data, continuous data or date data.
		/// </summary>
		SetLabelAxisType axisType;
		public int zeroLineSpan = 0;
		/// <summary>
		/// The axis number picks the X or Y default label style. The item format is the same for
		/// every kind; only the series format depends on the kind.
		/// </summary>
		public SetLabelAxis( IChartComponent component, ChartCore core, AxisNumber axisNumber,  SetLabelAxisType labelAxisType ) : base( component, core, axisNumber )
		{
			axisType = labelAxisType;
			
			// Starts from Copy() of the default style; FillSceneGraph later rewrites this style's
			// alignment and orientation on every call, so those settings do not survive from the
			// constructor.
			if ( this.axisNumber == AxisNumber.X_Axis )
				labelStyle = DefaultConstants.DefaultAxisXLabelStyle.Copy();
			else
				labelStyle = DefaultConstants.DefaultAxisYLabelStyle.Copy();

			// Continuous data gets an empty series label format, while set and date data use the
			// default series format.
			if ( this.axisType == SetLabelAxisType.ContinuousData )
			{
				this.itemLabelFormat = DefaultConstants.DefaultAxisLabelFormatSet;
				this.seriesLabelFormat = "";
			}
			else
			{
				this.itemLabelFormat = DefaultConstants.DefaultAxisLabelFormatSet;
				this.seriesLabelFormat = DefaultConstants.DefaultAxisLabelFormatSeries;
			}
		}

		/// <summary>
		/// Returns after the base output when there is no appearance. The orientation flags in
		/// drawingStyle are tested one by one, so positions assigned in the vertical branches
		/// replace the horizontal ones if both bits are set.
		/// </summary>
		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph (scene);
			// The result is cast directly to AxisAppearance, so an appearance of another type
			// throws here instead of taking the early return.
			AxisAppearance appearance = (AxisAppearance)GetAppearance();
			if ( appearance == null )
				return;

			int widthOrHeight = 0;
			// Horizontal axis: the first alignment pair is kept only when the label orientation is
			// neither Horizontal nor VerticalRightFacing.
			if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
			{
				widthOrHeight = EndPoint.X - StartPoint.X;
				labelStyle.VerticalAlign = System.Drawing.StringAlignment.Center;
				labelStyle.HorizontalAlign = System.Drawing.StringAlignment.Near;

				if ( labelStyle.Orientation == TextOrientation.Horizontal )
				{
					labelStyle.VerticalAlign = System.Drawing.StringAlignment.Center ;
					labelStyle.HorizontalAlign = System.Drawing.StringAlignment.Far ;

				}
				else if ( labelStyle.Orientation == TextOrientation.VerticalRightFacing )
				{
					labelStyle.VerticalAlign = System.Drawing.StringAlignment.Near;
					labelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center ;
				}
				
				// Series labels under a horizontal axis are turned to face right regardless of
				// their previous orientation.
				this.seriesLabelStyle.Orientation = TextOrientation.VerticalRightFacing;
			}
			// Vertical axis: item labels are forced to VerticalRightFacing and series labels to
			// VerticalLeftFacing, so any orientation set on the style is overwritten.
			if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
			{
				widthOrHeight = EndPoint.Y - StartPoint.Y;
				labelStyle.Orientation = TextOrientation.VerticalRightFacing;
				labelStyle.HorizontalAlign = System.Drawing.StringAlignment.Far ;
				labelStyle.VerticalAlign = System.Drawing.StringAlignment.Center;

				this.seriesLabelStyle.Orientation = TextOrientation.VerticalLeftFacing;
				this.seriesLabelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center ;
				this.seriesLabelStyle.VerticalAlign = System.Drawing.StringAlignment.Center;
			}
			int columnIdx = 0;

			int startPos = 0, adjustedPoint = 0;

			int rowStart = 0, rowEnd = 0;
			

			// numRows holds the column count and is the item count the inner loop visits per set,
			// whichever axis kind is chosen below.
			int numRows = this.data.GetColumnCount();
			// rowStart and rowEnd act as the number of sets and the number of items per set in the
			// layout calls below. Continuous and date data also zero both spacings for this and
			// later calls.
			if ( axisType == SetLabelAxisType.ContinuousData)
			{
				rowStart = 1;
				rowEnd = this.data.GetColumnCount() - 1 ;

				this.interItemSpacing = 0;
				this.interSeriesSpacing = 0;
			}
			else if ( axisType == SetLabelAxisType.SetData )
			{
				// Set data: one set per row and one slot per column, e.g. 4 rows by 3 columns
				// gives 12 slots in 4 groups of 3.
				rowStart = this.data.GetRowCount();
				rowEnd = this.data.GetColumnCount();
			}
			else if ( axisType == SetLabelAxisType.DateData )
			{
				rowStart = 1;
				rowEnd = this.data.GetRowCount() - 1 ;

				this.interItemSpacing = 0;
				this.interSeriesSpacing = 0;
			}
			
			// Set and continuous data share one layout; date data uses the branch further down.
			if ( axisType == SetLabelAxisType.SetData || axisType == SetLabelAxisType.ContinuousData )
			{
				Point dataPos = new Point();
				Point seriesPos = new Point();

				// Width of one item slot when rowStart*rowEnd slots in groups of rowEnd share
				// widthOrHeight pixels with the current spacings.
				double itemWidth = Axis.SetDataItemWidth(rowStart * rowEnd, rowEnd, this.interSeriesSpacing, this.interItemSpacing, widthOrHeight );
				// The series spacing is raised to at least the item spacing after the width above
				// is taken, so only the position calls below see the raised value.
				if ( this.interSeriesSpacing < this.interItemSpacing )
					this.interSeriesSpacing = this.interItemSpacing;

				// One series text per set, kept so each can be moved once the widest item label is
				// known; entries stay null when major labels are hidden, and the moving loop runs
				// under the same flag.
				Text[] seriesTexts = new Text[rowStart];
				int maxItemLabelStringWidth = 0;
				for ( int i = 0; i < rowStart; i++ )
				{
					
					// Index of the first slot of set i in the flat sequence of slots.
					columnIdx = i * rowEnd;
				
					// Centre of set i: its first slot's position plus half the set's width, e.g.
					// itemWidth 20 with 3 items per set adds 30.
					adjustedPoint = Axis.SetDataItemLinear( rowStart * rowEnd, rowEnd, this.interSeriesSpacing, this.interItemSpacing, widthOrHeight, columnIdx ) + (int)(itemWidth * rowEnd / 2.0 );
					// Series labels sit 7 px below a horizontal axis's start point, or 2 px right
					// of a vertical axis's start point.
					if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
						seriesPos = new Point( this.StartPoint.X + adjustedPoint, this.StartPoint.Y + 7 ) ;
					if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
						seriesPos = new Point( this.StartPoint.X + 2, this.StartPoint.Y + adjustedPoint ) ;
					if( (drawingStyle & AxisStyle.MajorLabelVisible ) > 0 )
					{
						Object item;
						// if the axis orientation is vertical ( drawn on the left side of the
						// plot area ) then we need to iterate through the rows in reverse
						// (from bottom to top).
						if ( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
							item = this.data.GetRowLabel(rowStart - i - 1 );
						else
							item = this.data.GetRowLabel(i );

						// The series label and render location are written to the shared
						// environment before ReplaceKeywords expands the series format for this
						// set.
						ChartCore.Environment[ DefaultConstants.EnvSeriesLabel ] = item;
						ChartCore.Environment[ "LABEL_RENDER_LOCATION" ] = LabelRenderLocation.Axis;							
					
						String renderedLabel = LabelFormatter.ReplaceKeywords(this.seriesLabelFormat);
						Text stext = new Text( seriesPos, renderedLabel );
						stext.labelStyle = this.seriesLabelStyle;
						seriesTexts[ i ] = stext;
						scene.Add(stext);		
					}
			
					// loop through the columns in the data set 
					for (int j = 0; j < numRows; j++)
					{
						// Slot index of item j inside set i, e.g. set 2 with 3 items per set and j
						// = 1 gives slot 7.
						columnIdx = i * rowEnd + j;

						startPos = Axis.SetDataItemLinear(rowStart * rowEnd, rowEnd, this.interSeriesSpacing, this.interItemSpacing, widthOrHeight, columnIdx );
						adjustedPoint = 0;

						// With HorzVertLabelOffset the label moves half a slot along the axis; the
						// width is taken again here with the spacing as raised above.
						if(this.HorzVertLabelOffset )								
							adjustedPoint = (int)Axis.SetDataItemWidth(rowStart * rowEnd, rowEnd, this.interSeriesSpacing, this.interItemSpacing, widthOrHeight ) / 2;

						if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
							dataPos = new Point( this.StartPoint.X + startPos + adjustedPoint, this.StartPoint.Y ) ;
						if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
							dataPos = new Point( this.StartPoint.X, this.StartPoint.Y + startPos + adjustedPoint ) ;								
				
						if( (drawingStyle & AxisStyle.MajorLabelVisible ) > 0 )
						{	
							// if the axis orientation is vertical ( drawn on the left side of the
							// plot area ) then we need to iterate through the columns in reverse
							// (from bottom to top).
							Object item;
							// On a vertical axis column labels are read in reverse, e.g. 3 columns
							// with j = 0 reads column 2.
							if ( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
								item = data.GetColumnLabel(numRows - j - 1 );
							else
								item = data.GetColumnLabel(j);

							ChartCore.Environment[ "LABEL_RENDER_LOCATION" ] = LabelRenderLocation.Axis;							
							ChartCore.Environment[ DefaultConstants.EnvItemLabel ] = item;
							// if the axis orientation is vertical ( drawn on the left side of the
							// plot area ) then we need to iterate through the columns in reverse
							// (from bottom to top).
							if ( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
							{
								// On a vertical axis both indexes are mirrored, e.g. 4 rows and 3
								// columns with i = 0, j = 0 reads cell (3, 2). Numeric columns
								// give GetValue; others give GetStringValue.
								int reverseColumnIdx = this.data.GetColumnCount() - j - 1;
								int reverseRowIdx = this.data.GetRowCount() - i - 1;
								ChartCore.Environment[ DefaultConstants.EnvDataValue ] = (this.data.IsColumnNumeric(reverseRowIdx, reverseColumnIdx) ) ? this.data.GetValue(reverseRowIdx, reverseColumnIdx) : this.data.GetStringValue(reverseRowIdx, reverseColumnIdx);
							}
							else
								ChartCore.Environment[ DefaultConstants.EnvDataValue ] = (this.data.IsColumnNumeric(i, j) ) ? this.data.GetValue(i, j) : this.data.GetStringValue(i, j);

							// The data object must also implement IChartDataFilter or this cast
							// throws; the object from GetRawData is used to test the row-label
							// column's type.
							IChartDataFilter filter = (IChartDataFilter)this.data;
							IChartData rowLabelData = filter.GetRawData();

							if ( data.GetUseRowLabels() )
							{
								int rowLabelColumn = data.GetRowLabelsColumn();

								// A row-label column that is neither numeric nor string is treated
								// as DateTime and its value replaces the data value; any other
								// type there makes the cast throw. Row i is used without the
								// vertical reversal applied above.
								if ( ! rowLabelData.IsColumnNumeric(rowLabelColumn) && ! rowLabelData.IsColumnString(rowLabelColumn) )
								{
									DateTime elementDate = (DateTime)rowLabelData.GetObjectValue(i, rowLabelColumn);
									ChartCore.Environment[ DefaultConstants.EnvDataValue ] = elementDate;
								}
							}
						
							String renderedLabel = LabelFormatter.ReplaceKeywords(this.itemLabelFormat);
						
							// Widths of rendered item labels are tracked so the series labels can
							// later be moved past the widest one.
							int stringWidth = (int)Platform.GetStringSizePixels(renderedLabel, labelStyle.Font).Width;
							if ( stringWidth > maxItemLabelStringWidth )
								maxItemLabelStringWidth = stringWidth;

							Text text = new Text( dataPos, renderedLabel );
							text.labelStyle = this.labelStyle;
							scene.Add(text);							
						}
						// Minor ticks are 10 px long, placed half a slot past dataPos.
						if( (drawingStyle & AxisStyle.MinorTickVisible ) > 0 )
						{
							Line tick2 = null;

							if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )								
								tick2 = new Line( new Point( dataPos.X + (int)( (itemWidth)/2.0), dataPos.Y - 5 ), new Point( dataPos.X + (int)( (itemWidth)/2.0), dataPos.Y + 5 ) );
                            if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
								tick2 = new Line( new Point( dataPos.X - 5, dataPos.Y + (int)((itemWidth)/2.0)), new Point( dataPos.X + 5, dataPos.Y + (int)((itemWidth)/2.0)) );
							if ( tick2 != null )
								scene.Add(tick2);
						}
						if( (drawingStyle & AxisStyle.MinorGridLineVisible ) > 0 )
						{
							Line line = null;
							
							if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
							{	
								// Default span is Span2 to Span1. Every chart type except
								// StackBar100 takes the Y ends of the grid layer's Y axis. For
								// StackBar100 the else-if runs, because its condition holds for
								// that type, and takes the same ends swapped. The grid layer must
								// be a TwoDGridLayer whose Y is a LinearAxis, or the casts throw.
								int axisLineStart = this.Span2, axisLineEnd = this.Span1;

								if ( this.Core.ChartType != ChartType.StackBar100 )
								{
									LinearAxis tmpAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;

									axisLineStart = tmpAxis.axisLineStart.Y;											
									axisLineEnd = tmpAxis.axisLineEnd.Y;												
								}
								else if ( this.Core.ChartType != ChartType.Bar && this.Core.ChartType != ChartType.StackBar 
									&& this.Core.ChartType != ChartType.BarLine )
								{
									LinearAxis tmpAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
									axisLineEnd = tmpAxis.axisLineStart.Y;											
									axisLineStart = tmpAxis.axisLineEnd.Y;	
									
								}

								// Area and Line charts get no minor grid line after the last item
								// of a set.
								if ( ( j == numRows - 1 ) && ( this.Core.ChartType == ChartType.Area || this.Core.ChartType == ChartType.Line ) )
								{
									line = null;
								}
								else
								{
									line = new Line( new Point( dataPos.X + (int)( (itemWidth)/2.0), axisLineEnd ), new Point( dataPos.X + (int)( (itemWidth)/2.0), axisLineStart ) );	
								}
							}

                            if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
							{	
								// StackBar100 spans the X ends of the grid layer's X axis. Other
								// types except Bar, StackBar and BarLine take the X coordinates of
								// the Y axis's ends; those three keep Span1 to Span2.
								int axisLineStart = this.Span1, axisLineEnd = this.Span2;

								if ( this.Core.ChartType == ChartType.StackBar100 )
								{
									LinearAxis tmpAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).X;

									axisLineStart = tmpAxis.axisLineStart.X;											
									axisLineEnd = tmpAxis.axisLineEnd.X;												
								}
								else if ( this.Core.ChartType != ChartType.Bar && this.Core.ChartType != ChartType.StackBar 
									&& this.Core.ChartType != ChartType.BarLine )
								{
									LinearAxis tmpAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
									axisLineStart = tmpAxis.axisLineStart.X;											
									axisLineEnd = tmpAxis.axisLineEnd.X;	
								}

								line = new Line( new Point( axisLineStart, dataPos.Y + (int)((itemWidth)/2.0)), new Point( axisLineEnd, dataPos.Y + (int)((itemWidth)/2.0)) );	
										
							}
							if ( line != null )
							{
								// Minor grid lines take their style, color and thickness from the
								// minor grid settings.
								line.lineStyle		= this.minorGridLineStyle;
								line.drawColor		= this.minorGridLineColor;
								line.drawThickness	= this.minorGridLineThickness;
								scene.Add(line);
							}
						}
					}
					// After a set's items, a 4 px major tick marks the set's centre, computed
					// before the item loop.
					if( (drawingStyle & AxisStyle.MajorTickVisible ) > 0 )
					{
						Line line = null;
						// draw a major tick mark
						if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
							line = new Line( new Point( seriesPos.X, this.StartPoint.Y - 2 ), new Point( seriesPos.X , this.StartPoint.Y + 2 ) );
						if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
							line = new Line( new Point( this.StartPoint.X - 2, seriesPos.Y  ), new Point( this.StartPoint.X + 2, seriesPos.Y ) );

						if ( line != null )
							scene.Add(line);
					}
					// The major grid line goes through dataPos, which after the item loop holds
					// this set's last item position. It uses the same span choices as the minor
					// grid lines and is not added for Area or Line charts.
					if( (drawingStyle & AxisStyle.MajorGridLineVisible ) > 0 )
					{
						Line line2 = null;
						if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
						{	
							int axisLineStart = this.Span2, axisLineEnd = this.Span1;

							if ( this.Core.ChartType != ChartType.StackBar100 )
							{
								LinearAxis tmpAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;

								axisLineStart = tmpAxis.axisLineStart.Y;											
								axisLineEnd = tmpAxis.axisLineEnd.Y;												
							}
							else if ( this.Core.ChartType != ChartType.Bar && this.Core.ChartType != ChartType.StackBar 
								&& this.Core.ChartType != ChartType.BarLine )
							{
								LinearAxis tmpAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
								axisLineEnd = tmpAxis.axisLineStart.Y;											
								axisLineStart = tmpAxis.axisLineEnd.Y;	
								
							}

							line2 = new Line( new Point( dataPos.X, axisLineEnd ), new Point( dataPos.X, axisLineStart ) );
						}
						if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
						{
							int axisLineStart = this.Span1, axisLineEnd = this.Span2;

							if ( this.Core.ChartType == ChartType.StackBar100 )
							{
								LinearAxis tmpAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).X;

								axisLineStart = tmpAxis.axisLineStart.X;											
								axisLineEnd = tmpAxis.axisLineEnd.X;												
							}
							else if ( this.Core.ChartType != ChartType.Bar && this.Core.ChartType != ChartType.StackBar 
								&& this.Core.ChartType != ChartType.BarLine )
							{
								LinearAxis tmpAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
								axisLineStart = tmpAxis.axisLineStart.X;											
								axisLineEnd = tmpAxis.axisLineEnd.X;	
								
							}
							line2 = new Line( new Point( axisLineStart, dataPos.Y ), new Point( axisLineEnd, dataPos.Y ) );
						}
						line2.lineStyle = this.majorGridLineStyle;
						line2.drawColor = this.majorGridLineColor;
						line2.drawThickness = this.majorGridLineThickness;

						if ( this.Core.ChartType != ChartType.Area && this.Core.ChartType != ChartType.Line && line2 != null )
							scene.Add(line2);
					}
				}

				// Runs once after all sets, when the widest item label is known.
				if ((drawingStyle & AxisStyle.MajorLabelVisible) > 0)
				{
					// calculate the string size in both horizontal and vertical
					// directions and add some padding.
					int stringSize = (int)Platform.GetStringSizePixels("M", this.labelStyle.Font).Height + 5;
					// Padded text height, e.g. an "M" 13 px high gives 18, then 19 with the 10%
					// added.
					stringSize += (int)(stringSize * 0.1);

					// add some padding for the series labels based on the maxItem string size
					maxItemLabelStringWidth += (int)(maxItemLabelStringWidth * 0.1);

					// Horizontal: each series label moves down by the widest item label width plus
					// 10%. Vertical: it moves left by that width plus the padded text height. All
					// series texts were given this.seriesLabelStyle above.
					if ( axisType != SetLabelAxisType.ContinuousData ) // this prevents continuous data from drawing last set(-1 value)
					{
						for (int i = 0; i < rowStart; i++) 
						{
							if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
							{									
								seriesTexts[ i ].bounds.Y += maxItemLabelStringWidth;
								seriesTexts[ i ].labelStyle.HorizontalAlign = StringAlignment.Center ;
							}
							if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
							{
								seriesTexts[i].bounds.X -=(maxItemLabelStringWidth + stringSize);
								seriesTexts[ i ].labelStyle.VerticalAlign = StringAlignment.Near;
							}
						}
					}
				}
			}
			else if ( axisType == SetLabelAxisType.DateData )
			{
				this.StartPoint.X -= this.interItemSpacing;

				// determine date interval used for x axis 
				TimeSpan interval = new TimeSpan(1, 0, 0, 0);
			
				// Percentage style: the interval is that share of the date range, e.g. a 10-day
				// range at 20 gives 2 days; otherwise DateInterval is used.
				if ( (drawingStyle & AxisStyle.TickStylePercentage ) > 0 )
					interval = new TimeSpan( (long)((this.endDate.Ticks - this.startDate.Ticks) * this.tickPercentage / 100.0 ) );
				else
					interval = this.DateInterval;

				// through in skipn-label
				if (this.DateSkipN > 0)
				{
					// Skipping multiplies the interval by DateSkipN + 1, e.g. 1 day with DateSkipN
					// 2 becomes 3 days.
					interval = interval.Add(new TimeSpan(interval.Ticks * (this.DateSkipN )));
				}
				Point point = new Point(0);

				
				// if its a vertical axis then the axis length will be based upon
				// the output bounds height
				int dateAxisLength = 0;
				// Axis length comes from the outer bounds' width or height, depending on
				// orientation.
				if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
					dateAxisLength = this.outerBounds.Width;
				if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
					dateAxisLength = this.outerBounds.Height;

				// One slot per row, with no spacing, across the axis length.
				double itemWidth = Axis.SetDataItemWidth(this.data.GetRowCount(), 1, 0, 0, dateAxisLength );
				// With a date column, one label per visited row; otherwise labels are generated
				// from startDate to endDate by interval.
				if ( this.DateDataColumn > -1 )
				{
					
					// Rows are stepped by DateSkipN + 1, e.g. DateSkipN 2 visits rows 0, 3 and 6.
					for (int i = 0; i < this.data.GetRowCount(); i +=1+this.DateSkipN )
					{
						// The date column must hold DateTime values or the cast throws.
						DateTime elementDate = (DateTime)this.data.GetObjectValue(i, this.DateDataColumn);
						// The slot centre is mapped from the range 0 to the axis length onto the
						// segment from StartPoint to EndPoint.
						float position2 = Axis.SetDataItemLinear(this.data.GetRowCount(), 1, 0, 0, dateAxisLength, i) + (int)(itemWidth / 2.0 );
						if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
							point = Axis.DataToPointLinearHorizontal( 0, this.outerBounds.Width, this.StartPoint, this.EndPoint, position2 );
						if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
							point = Axis.DataToPointLinearVertical( 0, this.outerBounds.Height, this.StartPoint, this.EndPoint, position2 );

						if( (drawingStyle & AxisStyle.MajorLabelVisible ) > 0 )
						{
							// Both the item label and the data value are the row's date.
							ChartCore.Environment[ DefaultConstants.EnvItemLabel ] = elementDate;
							ChartCore.Environment[ DefaultConstants.EnvDataValue ] = elementDate;
							ChartCore.Environment[ "LABEL_RENDER_LOCATION" ] = LabelRenderLocation.Axis;
							String renderedLabel = LabelFormatter.ReplaceKeywords(this.itemLabelFormat);
							
							
							// This is the widthOrHeight field, not the local of the same name; it
							// is raised to the widest date label drawn.
							int stringWidth = (int)Platform.GetStringSizePixels(renderedLabel, labelStyle.Font).Width;
							if ( stringWidth > this.widthOrHeight )
								this.widthOrHeight = stringWidth;
							Text text = new Text( point, renderedLabel );
							
							// Right-facing labels are realigned on the shared labelStyle, which
							// then applies to every later label.
							if (labelStyle.Orientation == TextOrientation.VerticalRightFacing ) 
							{
								labelStyle.VerticalAlign = System.Drawing.StringAlignment.Near ;
								labelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center;
							}

							
							text.labelStyle = labelStyle;
							scene.Add(text);	
						}
						if( (drawingStyle & AxisStyle.MajorTickVisible ) > 0 )
						{
							Line tick = null;

							if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )						
								tick = new Line( new Point( point.X , this.StartPoint.Y - 2 ), new Point( point.X, this.StartPoint.Y + 2 ) );
                            if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
								tick = new Line( new Point( this.StartPoint.X - 2, point.Y ), new Point( this.StartPoint.X + 2, point.Y ) );

							if ( tick != null )
								scene.Add(tick);

						}
						// Horizontal grid lines span the Y ends of the grid layer's Y axis;
						// vertical ones run from Span1 to Span2.
						if( (drawingStyle & AxisStyle.MajorGridLineVisible ) > 0 )
						{
							Line line = null;
							if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
							{
								LinearAxis grid = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
								int axisLineStart = grid.axisLineStart.Y;
								int axisLineEnd = grid.axisLineEnd.Y;
								line = new Line( new Point( point.X , axisLineStart ), new Point( point.X, axisLineEnd ) );
							}
                            if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
							{
								line = new Line( new Point( this.Span1, point.Y),new Point( this.Span2, point.Y) );
							}
							line.lineStyle = this.majorGridLineStyle;
							line.drawColor = this.majorGridLineColor;
							line.drawThickness = this.majorGridLineThickness;

							if ( line != null )
								scene.Add(line);
						}
					}
				}
				else
				{
					// calculate data date using dateTime
					for (DateTime elementDate = this.startDate; elementDate.CompareTo(this.endDate) <= 0; elementDate = (interval.Ticks > 0) ? elementDate.Add(interval) : this.endDate.AddTicks(1))
					{
						// Each pass advances by interval; a zero or negative interval jumps to one
						// tick past endDate, which ends the loop after startDate is drawn. The
						// position comes from the date's place between startDate and endDate.
						float position2 = Axis.DateDataDateLinear(this.startDate, this.endDate, dateAxisLength, elementDate);
						
						if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
							point = Axis.DataToPointLinearHorizontal( 0, this.outerBounds.Width, this.StartPoint, this.EndPoint, position2 );
						if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
							point = Axis.DataToPointLinearVertical( 0, this.outerBounds.Height, this.StartPoint, this.EndPoint, position2 );
 
						if( (drawingStyle & AxisStyle.MajorLabelVisible ) > 0 )
						{
							ChartCore.Environment[ DefaultConstants.EnvItemLabel ] = elementDate;
							ChartCore.Environment[ DefaultConstants.EnvDataValue ] = elementDate;
							ChartCore.Environment[ "LABEL_RENDER_LOCATION" ] = LabelRenderLocation.Axis;
							String renderedLabel = LabelFormatter.ReplaceKeywords(this.itemLabelFormat);
						
							int stringWidth = (int)Platform.GetStringSizePixels(renderedLabel, labelStyle.Font).Width;
							if ( stringWidth > this.widthOrHeight )
								this.widthOrHeight = stringWidth;
							Text text = new Text( point, renderedLabel );
							text.labelStyle = labelStyle;
							scene.Add(text);	
						}
					
						// Ticks in this mode are 10 px long and offset 5 px from the label point.
						if( (drawingStyle & AxisStyle.MajorTickVisible ) > 0 )
						{
							Line tick = null;

							if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )	
								tick = new Line( new Point( point.X + 5, point.Y - 5 ), new Point( point.X + 5, point.Y + 5 ) );
							if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )	
								tick = new Line( new Point( point.X - 5, point.Y + 5 ), new Point( point.X + 5, point.Y + 5 ) );

							if ( tick != null )
								scene.Add(tick);
						}
						// These major grid lines are offset 5 px like the ticks and are drawn with
						// the minor grid style, color and thickness.
						if( (drawingStyle & AxisStyle.MajorGridLineVisible ) > 0 )
						{
							Line line = null;
							if( (drawingStyle & AxisStyle.OrientationHorizontal ) > 0 )
								line = new Line( new Point( point.X + 5, Span1), new Point( point.X + 5, Span2) );
                            if( (drawingStyle & AxisStyle.OrientationVertical ) > 0 )
								line = new Line( new Point( Span1, point.Y + 5 ), new Point( Span2, point.Y + 5 ) );
							
							line.lineStyle = this.minorGridLineStyle;
							line.drawColor = this.minorGridLineColor;
							line.drawThickness = this.minorGridLineThickness;

							if ( line != null )
								scene.Add(line);
						}
					}
				}
				
			}
		}
	}

}
