/*
 * Draws a numeric 3D axis. FillSceneGraph picks a label step from the drawing style, labels values
 * from DataMin up to about DataMax along the axis line, then marks positions at tenth-of-range
 * steps with small spheres and optional grid spans. Label text comes from
 * LabelFormatter.ReplaceKeywords, fed through ChartCore.Environment entries set just before each
 * DrawLabel call.
 */
using System;
using System.Drawing;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Shared;
using Infragistics.UltraChart.Core;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Layers;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Layers
{
	public class LinearAxis3D : Axis3D
	{
		private LinearAxisType axisType;
		/// <summary>
		/// Distance between labelled values; stays 1 unless the MathStyleLinear bit selects a step
		/// below.
		/// </summary>
		private double data_increment = 1;

		/// <summary>
        /// Constructs an instance of `LinearAxis3D`.
		/// </summary>
		/// <param name="component">The parent `UltraChart` control.</param>
		/// <param name="core">The core renderer.</param>
		/// <param name="axisNumber">The axis number of this axis.</param>
		public LinearAxis3D(IChartComponent component, ChartCore core, AxisNumber axisNumber) : base (component, core, axisNumber)
		{
			this.axisType = LinearAxisType.NumericData;
			// Only the X axis gets the X label style; every other axis number uses the Y style.
			if (this.axisNumber == AxisNumber.X_Axis)
			{
				this.labelStyle = DefaultConstants.DefaultAxisXLabelStyle.Copy();
			}
			else
			{
				this.labelStyle = DefaultConstants.DefaultAxisYLabelStyle.Copy();
			}
			
			// axisType was just set to NumericData, so this takes the linear label format.
			if (this.axisType == LinearAxisType.ItemRowLabeling || this.axisType == LinearAxisType.ItemColumnLabeling)
			{
				this.itemLabelFormat = DefaultConstants.DefaultAxisLabelFormatSet;
			}
			else
			{
				this.itemLabelFormat = DefaultConstants.DefaultAxisLabelFormatLinear;
			}

		}

		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph(scene);
			
			//set the tickincrement appropriately
			if ((this.drawingStyle & AxisStyle.MathStyleLinear) > 0)
			{
				// Item labeling spaces labels one row or column apart across the span. Otherwise
				// the step is a percentage of the span, an explicit interval, or 10% of the span:
				// DataMin -25 and DataMax 75 with no other setting give 100 * 0.1 = 10.
				if (this.axisType == LinearAxisType.ItemRowLabeling)
				{
					this.data_increment = (Math.Abs(DataMax - DataMin)/(this.data.GetRowCount()-1));
				}
				else if (this.axisType == LinearAxisType.ItemColumnLabeling)
				{
					this.data_increment = (Math.Abs(DataMax - DataMin)/(this.data.GetColumnCount()-1));
				}
				else if ((this.drawingStyle & AxisStyle.TickStylePercentage) > 0)
				{
					this.data_increment = tickPercentage * Math.Abs(DataMax - DataMin) / 100;
				}
				else if (this.tickInterval != 0)
				{
					this.data_increment = tickInterval;
				}
				else
				{
					this.data_increment = Math.Abs(DataMax - DataMin) * 0.1;				
				}	
			}

			double tickTrueStart = 0;

			// When the range crosses zero, the first label moves up by |DataMin| mod the step, so
			// labels land on multiples of the step and include 0: DataMin -25 with step 10 gives
			// an offset of 5, so labels run -20, -10, 0 and on.
			if ( ((int)this.axisType == (int)LinearAxisType.NumericData) && (DataMin * DataMax < 0) )
			{
				tickTrueStart = Math.Abs(DataMin) % data_increment;
			}
			double value = DataMin + tickTrueStart; 
			double fulltickincrement;
			// Labels continue while value is below DataMax plus a quarter step, so a last value
			// that rounding pushes just past DataMax is still drawn: with DataMax 70 and step 10
			// the bound is 72.5, and 70 is labelled.
			fulltickincrement = Math.Abs(data_increment/4);

			int idx = 0;
			if ( (this.drawingStyle & AxisStyle.OrientationVertical) > 0 &&
				 (this.drawingStyle & AxisStyle.AxisLineVisible) > 0 )
			{

				//	Labels
				while( value < DataMax + fulltickincrement )
				{
					Vector3D  p = AxisDataPointLinear3D(this.StartPoint,this.EndPoint, DataMin, DataMax, (float)value);

					if ((this.drawingStyle & AxisStyle.MajorLabelVisible) > 0 )
					{

						// The value truncated to int indexes labelArray. A matching entry becomes
						// the item-label text; otherwise the raw value is published for the
						// format's data-value keyword.
						if (this.labelArray != null && this.labelArray.Length > (int)value)
						{
							ChartCore.Environment[DefaultConstants.EnvItemLabel] 
								= labelArray[(int)value];
						}
						else
						{
							ChartCore.Environment[DefaultConstants.EnvDataValue] = value;
						}
						
						// These environment entries must be set before ReplaceKeywords runs, since
						// the label text is built from them.
						ChartCore.Environment["LABEL_RENDER_LOCATION"] = LabelRenderLocation.AxisLine;
						this.DrawLabel(scene, p, LabelFormatter.ReplaceKeywords(this.itemLabelFormat));	
					}

					value +=  data_increment;
					idx++;
				}
			}
			if ( (this.drawingStyle & AxisStyle.OrientationHorizontal) > 0 &&
				 (this.drawingStyle & AxisStyle.AxisLineVisible) > 0 )
			{
				
				//	Labels
				while( value < DataMax + fulltickincrement )
				{
					Vector3D  p = AxisDataPointLinear3D(this.StartPoint,this.EndPoint, DataMin, DataMax, (float)value);

					if ((this.drawingStyle & AxisStyle.MajorLabelVisible) > 0 )
					{
						
						if (this.labelArray != null && this.labelArray.Length > (int)value)
						{
							ChartCore.Environment[DefaultConstants.EnvItemLabel] =
								labelArray[(int)value];
						}
						else
						{
							ChartCore.Environment[DefaultConstants.EnvDataValue] = value;
						}
						
						ChartCore.Environment["LABEL_RENDER_LOCATION"] = LabelRenderLocation.AxisLine;
						this.DrawLabel(scene, p, LabelFormatter.ReplaceKeywords(this.itemLabelFormat));	
					}
					value +=  data_increment;
					idx++;
				}
			}
		
		
				
			// Grid marks use their own step of a tenth of the range, independent of
			// data_increment. The half-step slack on the bound keeps the mark at DataMax despite
			// float rounding, so a range of 0..100 yields marks at 0, 10, and so on up to 100.
			float tickvalue = (DataMax - DataMin) * 0.10f; 

			for (float val = DataMin; val < DataMax + (tickvalue /2); val += tickvalue)
			{
				Vector3D point = AxisDataPointLinear3D(this.StartPoint,this.EndPoint, DataMin, DataMax, val);
				System.Drawing.Color color = System.Drawing.Color.FromArgb(
					(int)this.majorGridLineColor.A,
					(int)this.majorGridLineColor.R,
					(int)this.majorGridLineColor.G,
					(int)this.majorGridLineColor.B);

				// A sphere of radius 2 in the major grid line color marks each position when the
				// axis line is visible; DrawSpan adds the grid line when major grid lines are
				// enabled.
				if ((this.drawingStyle & AxisStyle.AxisLineVisible) > 0)
				{
					scene.Add(new Sphere(point,2,color,color));
				}

				if ((this.drawingStyle & AxisStyle.MajorGridLineVisible) > 0)
				{
					DrawSpan(scene, point);
				}
			}
		}

	}

}
