/*
 * Draws a 3D set (category) axis. It places one evenly spaced point per item along the line from
 * StartPoint to EndPoint, and at each point adds an optional grid span, a formatted label and a
 * sphere marker. Slot sizes come from the chart data's row and column counts. On label axes, each
 * point is moved by half a slot so labels sit in the middle of their data items. Gantt charts size
 * slots and offset the Y axis in a different way.
 */
using System;
using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared.Styles;

using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Data;

namespace Infragistics.UltraChart.Core.Layers
{
	public class SetAxis3D : Axis3D
	{
		
		#region Private Imports
		
		/// <summary>
		/// Decides, together with the axis number and chart type, which spacing and half-slot
		/// offset each item gets.
		/// </summary>
		internal SetLabelAxisType	axisType;

		/// <summary>
		/// Slot sizes recomputed from the data on every FillSceneGraph. barLength spreads the row
		/// count along the axis. barWidth spreads the column count, using the row count as the
		/// second argument except in Gantt charts.
		/// </summary>
		internal double barLength;
		internal double barWidth;
		#endregion Private Imports


		#region PUBLIC Members

		public SetAxis3D(	
			IChartComponent			component
			,ChartCore		core
			,AxisNumber				axisNumber
			,SetLabelAxisType	axisTypePara
			) 
			: base(							
			component
			,core
			,axisNumber
			)
		{
			this.axisType		= axisTypePara;
		}


		/// <summary>
		/// fills this layer data to the scene graph.
		/// </summary>
		/// <param name="scene">The scene to fill.</param>
		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph(scene);



			// Axis length is cut to whole pixels. Items are stepped along the unit direction of
			// the axis.
			Vector3D span = Vector3D.Sub(this.EndPoint, this.StartPoint);
			int length = (int)span.Length();
			Vector3D unit = span.Normalize();

			if(this.Core.ChartType==ChartType.GanttChart)
				this.barWidth = Axis.SetDataItemWidth(
					this.data.GetColumnCount()
					,this.data.GetColumnCount()
					,0
					,0
					,length
					);
			else
				this.barWidth = Axis.SetDataItemWidth(
					this.data.GetColumnCount()
					,this.data.GetRowCount()
					,0
					,0
					,length
					);

			this.barLength = Axis.SetDataItemWidth(
				this.data.GetRowCount()
				,this.data.GetRowCount()
				,0
				,0
				,length
				);

			for (int i = 0; i < ItemCount; i++)
			{
				// Offset of item i along the axis, truncated to an int. The branches below replace
				// it for label axes and for the Gantt Y axis.
				int j = Axis.SetDataItemLinear(
					ItemCount-1
					,ItemCount
					,0
					,0
					,length
					,i
					);

				if(this.axisNumber == AxisNumber.X_Axis && this.axisType==SetLabelAxisType.LabelAxis)
				{
					j = Axis.SetDataItemLinear(this.data.GetColumnCount(),
						1, 0, 0, length, i);

				}
				else if(this.axisNumber == AxisNumber.Y_Axis 
					&& this.axisType==SetLabelAxisType.LabelAxis
					&& this.Core.ChartType!=ChartType.GanttChart)
				{
					j = Axis.SetDataItemLinear(ItemCount
						,ItemCount
						,0
						,0
						,length
						,i);
				}
				else if(this.axisNumber == AxisNumber.Z_Axis && this.axisType==SetLabelAxisType.LabelAxis)
				{
					j= Axis.SetDataItemLinear(
						ItemCount
						,ItemCount
						,0
						,0
						,length
						,i);
				}
				else if(this.axisNumber == AxisNumber.Y_Axis && this.Core.ChartType==ChartType.GanttChart)
				{
					j= Axis.SetDataItemLinear(
						ItemCount
						,ItemCount
						,0
						,0
						,length
						,i);
				}

				Vector3D point = Vector3D.Add(
					StartPoint,
					Vector3D.Scale(j, unit)
					);

				// The Y label axis is moved along z, not y, by half the bar length. The Gantt Y
				// axis is moved along y by half the bar width instead.
				if(this.axisNumber == AxisNumber.Y_Axis && this.axisType==SetLabelAxisType.LabelAxis && this.Core.ChartType!=ChartType.GanttChart)
				{
					point.z += (float)this.barLength/2;
				}
				if(this.axisNumber == AxisNumber.Y_Axis && this.Core.ChartType==ChartType.GanttChart)
				{
					point.y += (float)this.barWidth/2;
				}
				if(this.axisNumber == AxisNumber.X_Axis && this.axisType==SetLabelAxisType.LabelAxis)
				{
					point.x += (float)this.barWidth/2;
				}
				if(this.axisNumber == AxisNumber.Z_Axis && this.axisType==SetLabelAxisType.LabelAxis)
				{
					point.z += (float)this.barLength/2;
				}



				if((this.drawingStyle & AxisStyle.MajorGridLineVisible) > 0){
					DrawSpan(scene, point);
				}

				object itemLabel;
				// Labels come from StrLabels when set; otherwise from the data's column labels,
				// indexed by item on every axis.
				if (StrLabels == null)
				{
					itemLabel=data.GetColumnLabel(i);

				}
				else
				{
					itemLabel = StrLabels[i];
				}
				
				string labelStr;
				if((this.drawingStyle & AxisStyle.MajorLabelVisible) > 0)
				{
				    ChartCore.Environment[DefaultConstants.EnvItemLabel]=itemLabel;
				    // The item index is given as the data value so format keywords can use it, and
				    // these labels are drawn below the layers.
				    ChartCore.Environment[DefaultConstants.EnvDataValue]=(double)i;
				    ChartCore.Environment["LABEL_RENDER_LOCATION"]=LabelRenderLocation.BelowLayers;
                    labelStr=LabelFormatter.ReplaceKeywords(itemLabelFormat);
					DrawLabel(scene, point, labelStr);
				}

				System.Drawing.Color fillColor = System.Drawing.Color.FromArgb(majorGridLineColor.A,majorGridLineColor.R,majorGridLineColor.G,majorGridLineColor.B);

				// The marker sphere uses the major grid line colour, with a radius 2 larger than
				// the line thickness.
				if((this.drawingStyle & AxisStyle.AxisLineVisible) > 0){
					scene.Add(new Infragistics.UltraChart.Core.Primitives.Sphere(point,this.lineThickness+2,fillColor,fillColor));
				}

			}	
		}
		#endregion // PUBLIC Members

	}
}
