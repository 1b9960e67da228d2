/*
 * Draws the tick marks, grid lines and labels of a linear axis into the scene graph, on top of
 * what the base Axis adds. The constructor picks the label style from the axis number and the
 * label format from the axis type. FillSceneGraph picks a step in data units, then walks a value
 * from DataMin up to DataMax in that step. At each value it draws a major tick, and half a step
 * later a minor tick. A horizontal axis draws vertical marks and a vertical axis draws horizontal
 * ones, and grid line lengths come from the other axis of the grid layer. Labels are made by
 * writing the current value into the shared ChartCore.Environment just before
 * LabelFormatter.ReplaceKeywords turns the format into text.
 */
namespace Infragistics.UltraChart.Core.Layers
{
	using System;
	using System.Drawing;
	
	using Infragistics.UltraChart.Resources;
	using Infragistics.UltraChart.Resources.Appearance;
	using Infragistics.UltraChart.Shared.Styles;
	
	using Infragistics.UltraChart.Core;
	using Infragistics.UltraChart.Core.Layout;
	using Infragistics.UltraChart.Core.Util;
	using Infragistics.UltraChart.Core.Primitives;

	public class LinearAxis : Axis
	{
		/// <summary>
		/// Decides both the label format chosen in the constructor and how FillSceneGraph computes
		/// the step between ticks.
		/// </summary>
		private LinearAxisType axisType;
		/// <summary>
		/// Step between major ticks in data units. FillSceneGraph recomputes it on each call, but
		/// only when the axis uses the linear math style.
		/// </summary>
		private double data_increment =1;

		public LinearAxis(Infragistics.UltraChart.Resources.IChartComponent component, ChartCore core, Infragistics.UltraChart.Shared.Styles.AxisNumber axisNumber, LinearAxisType axisType)
			: base(component,core, axisNumber)
		{		
			this.axisType = axisType;

			// initialize the label style and format based on axis type
			if (this.axisNumber == AxisNumber.X_Axis)
				this.labelStyle = DefaultConstants.DefaultAxisXLabelStyle.Copy();
			else
				this.labelStyle = DefaultConstants.DefaultAxisYLabelStyle.Copy();

			// Row and column labeling axes get the set label format; every other axis type gets
			// the linear format.
			if (this.axisType == LinearAxisType.ItemRowLabeling || this.axisType == LinearAxisType.ItemColumnLabeling)
				this.itemLabelFormat = DefaultConstants.DefaultAxisLabelFormatSet;
			else
				this.itemLabelFormat = DefaultConstants.DefaultAxisLabelFormatLinear;
		}

		public override void FillSceneGraph(SceneGraph scene)
		{
			// The base runs first, so its primitives come before the ticks and labels added below
			// in the scene.
			base.FillSceneGraph (scene);

			AxisAppearance appAxis = (AxisAppearance)GetAppearance();
			// With no appearance, the scene keeps only what the base added.
			if (null == appAxis)
				return;

			// We'll only add the math specific rendering here. Base will take care of the rest

			if ( (this.drawingStyle & AxisStyle.MathStyleLinear) > 0)
			{			
				// get the row count or column count based on axis type
				if (this.axisType == LinearAxisType.ItemRowLabeling)
					data_increment = Math.Abs(DataMax-DataMin)/(data.GetRowCount()-1);
				else if (this.axisType == LinearAxisType.ItemColumnLabeling)
					data_increment = Math.Abs(DataMax-DataMin)/ (data.GetColumnCount()-1);
				else
				{
					// Percentage ticks take a share of the range. For example, tickPercentage 10
					// on a range of 0..200 gives a step of 20.
					if ((this.drawingStyle & AxisStyle.TickStylePercentage) > 0)
						data_increment = (this.tickPercentage * (Math.Abs(DataMax-DataMin))) / 100;
					else
					{
						// An explicit tickInterval is used as is; zero means it is unset, and the
						// range is then split into tenths.
						if (this.tickInterval != 0)
							data_increment = this.tickInterval;
						else
							data_increment = Math.Abs(DataMax-DataMin)*0.1; // sub divide into 10 intervals
					}
				}
				// for value ranges that contain 0, start the first tick at 0
				double offset = 0;
				// Shifts the first tick so that one tick lands on zero. Example: DataMin -7,
				// DataMax 20, step 5 gives offset 7 % 5 = 2, so ticks fall at -5, 0, 5 and so on.
				// This only applies to Numeric axes whose range crosses zero; a range ending
				// exactly at zero gives a product of 0 and no shift.
				if (this.axisType == LinearAxisType.Numeric && DataMin*DataMax < 0)
					offset = Math.Abs(DataMin) % data_increment;

				// the minor tick is placed half an increment after each major tick
				double data_point = DataMin +offset;
				// Position of the minor tick and minor grid line for the current step.
				double data_fraction = data_point + data_increment/2;
				// The loops run while data_point < DataMax + gap. A last tick that drifts slightly
				// above DataMax through repeated floating-point addition is still drawn, while the
				// next one, a full step further, is not. Example: range 0..1 with step 0.1 stops
				// below 1.025.
				double gap = Math.Abs(data_increment/4);
				int data_idx = 0;

				// axis is horizontal along the grid
				if ((this.drawingStyle & AxisStyle.OrientationHorizontal) > 0)
				{
					// data_idx counts the ticks drawn. It picks entries from labelArray or the row
					// and column labels.
					for (data_idx = 0;
						   data_point < (DataMax + gap);
						   data_idx++)
					{
						// Both positions are mapped on every pass, even when no minor mark is
						// drawn.
						Point fraction = Axis.DataToPointLinearHorizontal (DataMin, DataMax,
					                                                       StartPoint,EndPoint,
																		   data_fraction);
						Point tick = Axis.DataToPointLinearHorizontal (DataMin, DataMax,
						                                               StartPoint,EndPoint,
																	   data_point);

						// Adjust the ticks to be in the middle of the bands
						fraction.Y -= this.axisSpan;
						// Both points move up by axisSpan, so the ticks and labels below are
						// placed relative to the shifted position.
						tick.Y	   -= this.axisSpan;

						// minor tick
						if ( (this.drawingStyle & AxisStyle.MinorTickVisible) > 0
							&& data_fraction <= DataMax)
						{
							// A vertical segment of 2 × minorTickWidth centred on the midpoint.
							// The midpoint check above skips the last half-step, which would fall
							// past DataMax.
							Point p1 = new Point (fraction.X, fraction.Y-Axis.minorTickWidth);
							Point p2 = new Point (fraction.X, fraction.Y+Axis.minorTickWidth);

							
								scene.Add (new Line(p1,p2));
						}

						// major tick
						if ( (this.drawingStyle & AxisStyle.MajorTickVisible) > 0)
						{
							Point p1 = new Point (tick.X, tick.Y-Axis.majorTickWidth);
							Point p2 = new Point (tick.X, tick.Y+Axis.majorTickWidth);
							
							scene.Add (new Line(p1,p2));
						}

						// minor grid line
						if ( (this.drawingStyle & AxisStyle.MinorGridLineVisible) > 0
							&& data_fraction <= DataMax)
						{
							// The defaults Span2 and Span1 are replaced by the vertical extent of
							// another axis taken from the grid layer. Those casts throw
							// InvalidCastException if that axis is not of the expected type.
							int Start = Span2;
							int End = Span1;
							if( this.Core.ChartType == ChartType.Plot )
							{
								// Plot charts read the grid layer's Y axis as a SetLabelAxis.
								SetLabelAxis xAxis = (SetLabelAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
								Start = xAxis.axisLineStart.Y;
								End = xAxis.axisLineEnd.Y;
							}
							else if(this.Core.ChartType == ChartType.Pie ||
								this.Core.ChartType == ChartType.Radial ||
								this.Core.ChartType == ChartType.Polar)
							{
								if(this.axisNumber == AxisNumber.X_Axis)
								{
									// For Pie, Radial and Polar charts, the X axis reads the Y
									// axis extent, and any other axis reads the X axis extent.
									LinearAxis xAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
									Start = xAxis.axisLineStart.Y;
									End = xAxis.axisLineEnd.Y;
								}
								else
								{
									LinearAxis xAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).X;
									Start = xAxis.axisLineStart.Y;
									End = xAxis.axisLineEnd.Y;
								}
							}
							else
							{
								SetLabelAxis xAxis = (SetLabelAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
								Start = xAxis.axisLineStart.Y;
								End = xAxis.axisLineEnd.Y;
							}

							// points for the minor GX line
							Point p1 = new Point(fraction.X, End);
							Point p2 = new Point (fraction.X, Start);							
							Line GLine = new Line(p1,p2);
							GLine.lineStyle = minorGridLineStyle;
							GLine.drawColor = this.minorGridLineColor;
							GLine.drawThickness = this.minorGridLineThickness;

							scene.Add ( GLine );
						}

						// major grid line
						if ( (this.drawingStyle & AxisStyle.MajorGridLineVisible) > 0)
						{
							int Start = Span2;
							int End = Span1;
							if( this.Core.ChartType == ChartType.Plot )
							{
								SetLabelAxis xAxis = (SetLabelAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
								Start = xAxis.axisLineStart.Y;
								End = xAxis.axisLineEnd.Y;
							}
							else if(this.Core.ChartType == ChartType.Pie ||
								this.Core.ChartType == ChartType.Radial ||
								this.Core.ChartType == ChartType.Polar)
							{
								if(this.axisNumber == AxisNumber.X_Axis)
								{
									LinearAxis xAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
									Start = xAxis.axisLineStart.Y;
									End = xAxis.axisLineEnd.Y;
								}
								else
								{
									LinearAxis xAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).X;
									Start = xAxis.axisLineStart.Y;
									End = xAxis.axisLineEnd.Y;
								}
							}
							else
							{
								SetLabelAxis xAxis = (SetLabelAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
								Start = xAxis.axisLineStart.Y;
								End = xAxis.axisLineEnd.Y;
							}

							// points for the major GX line
							Point p1 = new Point(tick.X, End);
							Point p2 = new Point (tick.X, Start);							
							Line GLine = new Line(p1,p2);
							GLine.lineStyle = majorGridLineStyle;
							GLine.drawColor = this.majorGridLineColor;
							GLine.drawThickness = this.majorGridLineThickness;

							scene.Add ( GLine );
						}

						// major label
						if ( (this.drawingStyle & AxisStyle.MajorLabelVisible) > 0)
						{
							// The label values are written to the shared environment before
							// ReplaceKeywords is called. EnvItemLabel is left as it was when there
							// is no labelArray entry and the axis is not a row or column labeling
							// axis.
							ChartCore.Environment[DefaultConstants.EnvDataValue] = data_point;

							if ( this.labelArray != null && this.labelArray.Length > data_idx)
								ChartCore.Environment[DefaultConstants.EnvItemLabel] = (string)this.labelArray[data_idx];
							else if (this.axisType == LinearAxisType.ItemRowLabeling)
								ChartCore.Environment[DefaultConstants.EnvItemLabel] = (string)data.GetRowLabel ( data_idx);
							else if ( this.axisType == LinearAxisType.ItemColumnLabeling)
								ChartCore.Environment[DefaultConstants.EnvItemLabel] = (string)data.GetColumnLabel(data_idx);

							ChartCore.Environment["LABEL_RENDER_LOCATION"] = LabelRenderLocation.Axis;

							Text txt = new Primitives.Text(tick,
															LabelFormatter.ReplaceKeywords (this.itemLabelFormat),
															this.labelStyle);

                            // The text's own style is set to Near/Center. After that, the axis's
                            // labelStyle gets an alignment chosen by orientation; labels built
                            // from it later use that alignment.
                            txt.labelStyle.HorizontalAlign = StringAlignment.Near;
                            txt.labelStyle.VerticalAlign = StringAlignment.Center;

                            if (labelStyle.Orientation == TextOrientation.Horizontal)
                            {
                                labelStyle.VerticalAlign = StringAlignment.Center;
                                labelStyle.HorizontalAlign = StringAlignment.Far;
                            }
                            else if (labelStyle.Orientation == TextOrientation.VerticalRightFacing)
                            {
                                labelStyle.VerticalAlign = StringAlignment.Near;
                                labelStyle.HorizontalAlign = StringAlignment.Center;
                            }

							scene.Add ( txt );
						}

						// increment the data points by the amount of increment
						data_point		+= data_increment;
						data_fraction	+= data_increment;
					}
				} // HORIZONTAL AXIS

				// VERTICAL AXIS (straight across)
				if ((this.drawingStyle & AxisStyle.OrientationVertical) > 0)
				{
					// This loop continues from the same data_point, data_fraction and data_idx
					// values used by the horizontal block, so it has to increment data_idx itself.
					while (data_point < (DataMax + gap))
					{
						Point fraction = Axis.DataToPointLinearVertical(DataMin,DataMax, StartPoint, EndPoint,
																		data_fraction);
						Point tick = Axis.DataToPointLinearVertical (DataMin,DataMax,
						                                             StartPoint,EndPoint,
																	 data_point);

						// minor tick
						if ( (this.drawingStyle & AxisStyle.MinorTickVisible) > 0
							&& data_fraction <= DataMax)
						{
							// A horizontal segment of 2 × minorTickWidth centred on the midpoint.
							Point p1 = new Point (fraction.X-Axis.minorTickWidth, fraction.Y);
							Point p2 = new Point (fraction.X+Axis.minorTickWidth, fraction.Y);
							
							scene.Add (new Line(p1,p2));
						}

						// major tick
						if ( (this.drawingStyle & AxisStyle.MajorTickVisible) > 0)
						{
							Point p1 = new Point (tick.X-Axis.majorTickWidth, tick.Y);
							Point p2 = new Point (tick.X+Axis.majorTickWidth, tick.Y);
							
							scene.Add (new Line(p1,p2));
						}

						// minor grid line
						if ( (this.drawingStyle & AxisStyle.MinorGridLineVisible) > 0
							&& data_fraction <= DataMax)
						{
							// The defaults Span1 and Span2 are replaced by the X extent of another
							// axis from the grid layer. The Plot and polar branches fill End and
							// Start in reverse, which only flips the direction of the line.
							int Start = Span1;
							int End = Span2;
							if( this.Core.ChartType == ChartType.Plot )
							{
								SetLabelAxis xAxis = (SetLabelAxis)((TwoDGridLayer)this.Core.GetGridLayer()).X;
								End = xAxis.axisLineStart.X;
								Start = xAxis.axisLineEnd.X;
							}
							else if(this.Core.ChartType == ChartType.Pie ||
								this.Core.ChartType == ChartType.Radial ||
								this.Core.ChartType == ChartType.Polar)
							{
								if(this.axisNumber == AxisNumber.X_Axis)
								{
									LinearAxis xAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
									End = xAxis.axisLineStart.X;
									Start = xAxis.axisLineEnd.X;
								}
								else
								{
									LinearAxis xAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).X;
									End = xAxis.axisLineStart.X;
									Start = xAxis.axisLineEnd.X;
								}
							}
							else
							{
								SetLabelAxis xAxis = (SetLabelAxis)((TwoDGridLayer)this.Core.GetGridLayer()).X;
								Start = xAxis.axisLineStart.X;
								End = xAxis.axisLineEnd.X;
							}

							// points for the minor GY line
							Point p1 = new Point(Start, fraction.Y);
							Point p2 = new Point (End, fraction.Y);							
							Line GLine = new Line(p1,p2);
							GLine.lineStyle = minorGridLineStyle;
							GLine.drawColor = this.minorGridLineColor;
							GLine.drawThickness = this.minorGridLineThickness;

							scene.Add ( GLine );
						}

						// major grid line
						if ( (this.drawingStyle & AxisStyle.MajorGridLineVisible) > 0)
						{
							int Start = Span1;
							int End = Span2;
							if( this.Core.ChartType == ChartType.Plot )
							{
								SetLabelAxis xAxis = (SetLabelAxis)((TwoDGridLayer)this.Core.GetGridLayer()).X;
								End = xAxis.axisLineStart.X;
								Start = xAxis.axisLineEnd.X;
							}
							else if(this.Core.ChartType == ChartType.Pie ||
								this.Core.ChartType == ChartType.Radial ||
								this.Core.ChartType == ChartType.Polar)
							{
								if(this.axisNumber == AxisNumber.X_Axis)
								{
									LinearAxis xAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).Y;
									End = xAxis.axisLineStart.X;
									Start = xAxis.axisLineEnd.X;
								}
								else
								{
									LinearAxis xAxis = (LinearAxis)((TwoDGridLayer)this.Core.GetGridLayer()).X;
									End = xAxis.axisLineStart.X;
									Start = xAxis.axisLineEnd.X;
								}
							}
							else
							{
								SetLabelAxis xAxis = (SetLabelAxis)((TwoDGridLayer)this.Core.GetGridLayer()).X;
								Start = xAxis.axisLineStart.X;
								End = xAxis.axisLineEnd.X;
							}

							// points for the GY line
							Point p1 = new Point(Start, tick.Y);
							Point p2 = new Point (End, tick.Y);							
							Line GLine = new Line(p1,p2);
							GLine.lineStyle = majorGridLineStyle;
							GLine.drawColor = this.majorGridLineColor;
							GLine.drawThickness = this.majorGridLineThickness;

							scene.Add ( GLine );
						}

						// major label
						if ( (this.drawingStyle & AxisStyle.MajorLabelVisible) > 0)
						{
							// The value and item label are set the same way as for the horizontal
							// axis, and left unchanged when no branch matches.
							ChartCore.Environment[DefaultConstants.EnvDataValue] = data_point;

							if ( this.labelArray != null && this.labelArray.Length > data_idx)
								ChartCore.Environment[DefaultConstants.EnvItemLabel] = (string)this.labelArray[data_idx];
							else if (this.axisType == LinearAxisType.ItemRowLabeling)
								ChartCore.Environment[DefaultConstants.EnvItemLabel] = (string)data.GetRowLabel ( data_idx);
							else if ( this.axisType == LinearAxisType.ItemColumnLabeling)
								ChartCore.Environment[DefaultConstants.EnvItemLabel] = (string)data.GetColumnLabel(data_idx);

							// The alignment is set on the axis's label style before the Text is
							// built from it.
							labelStyle.HorizontalAlign = StringAlignment.Far;
							labelStyle.VerticalAlign = StringAlignment.Center;

							ChartCore.Environment["LABEL_RENDER_LOCATION"] = LabelRenderLocation.Axis;

							Text txt = new Text(tick,
																		 LabelFormatter.ReplaceKeywords (this.itemLabelFormat),
								                                         labelStyle);

							scene.Add ( txt );
						}

						// increment the data points by the amount of increment
						data_point		+= data_increment;
						data_fraction	+= data_increment;
						// Keeps labelArray and the row or column labels in step with the ticks.
						data_idx++;

					}
				} // VERTICAL AXIS
			} // LINEAR AXIS	

		}
	}
}
