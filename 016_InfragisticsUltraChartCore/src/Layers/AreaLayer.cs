using System;
using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Shared;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Appearance;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// Area chart view
	/// </summary>
	public class AreaLayer: ChartLayer
	{
		public AreaLayer(IChartComponent component, ChartCore core):base(component, core)
		{		
		}

		public override ChartAppearance GetAppearance()
		{			
			return component.GetChartAppearance (ChartAppearanceTypes.AreaChart);
		}

		public override string GetDataInvalidMessage() {
			return SR.GetString("SR_7");
		}

		public override void FillSceneGraph(SceneGraph scene)
		{
			// tell the core to fill
			base.FillSceneGraph(scene);

			// cast actual appearance
			AreaChartAppearance areaChartApp = (AreaChartAppearance)GetAppearance();

			// axis value scale
			double dataValueMin = data.GetDataMin();
			double dataValueMax = data.GetDataMax();

			// graph area
			Point axisLeftTopOffset = outerBounds.Location;
			Point axisRightBottomOffset = new Point (outerBounds.Right, outerBounds.Bottom);

			// data indexes
			int rowCount = data.GetRowCount();
			int colCount = data.GetColumnCount();
			
			// display series with a random colors
			Random rnd = new Random();

			// show fill modulation for area and step layers
			int colorFill = colorModel.GetFillColor (0, 0, 0).A;

			// series is represented as triangular area
			
			// adust the area for single column
			int adjustedColCount = colCount==1 ? 2 : colCount;

			double prevValue = 0;

			// build each series
			for (int i=0; i<rowCount; i++)
			{				
				// labels coordinates
				DataPoint[] pts = new DataPoint[adjustedColCount];
				
				// labels coordinates
				DataPoint[] ptsAdj = new DataPoint[adjustedColCount+2];

				// consider each column in a writer
				for (int j=0; j<colCount; j++)
				{
					prevValue = data.GetValue (i, j);

					// convert to linear coordinates	
					ptsAdj[j] = new DataPoint (Axis.DataToPointLinearPlane (
						0,
						colCount-1,
						dataValueMin,
						dataValueMax,
						axisLeftTopOffset,
						axisRightBottomOffset,
						j,
						(double)prevValue));
	
					// assign a data-row association with this primitive						
					ptsAdj[j].row = i;
					ptsAdj[j].column = j;
					ptsAdj[j].hitMe = true;
					ptsAdj[j].Value = prevValue;
					
					pts[j] = ptsAdj[j];

					// adjust for lines
					if (colCount==1)
					{
						// For one column the second point repeats the value at x=1 on a 0..1
						// scale, so the line spans the full width.
						ptsAdj[1] = new DataPoint (Axis.DataToPointLinearPlane (
							0,
							colCount,
							dataValueMin,
							dataValueMax,
							axisLeftTopOffset,
							axisRightBottomOffset,
							1,
							(double)prevValue));
	
						// assign a data-row association with this primitive						
						ptsAdj[1].row = i;
						ptsAdj[1].column = j;
						ptsAdj[1].hitMe = true;
						ptsAdj[1].Value = prevValue;
										
						pts[1] = ptsAdj[1];
					}

				}

				LineStyle lineStyle = new LineStyle(areaChartApp.LineStartCapStyle, areaChartApp.LineEndCapStyle, areaChartApp.LineDrawStyle);
				lineStyle.MidPointAnchors = areaChartApp.MidPointAnchors;

				Polyline outerLine = new Polyline (pts, lineStyle);
				outerLine.drawThickness = areaChartApp.LineThickness;
				outerLine.drawColor = colorModel.GetOutlineColor(i, 0, 0);
				outerLine.fillColor = colorModel.GetFillColor(i, 0, 0);
				outerLine.lineStyle = new LineStyle(areaChartApp.LineStartCapStyle, areaChartApp.LineEndCapStyle, areaChartApp.LineDrawStyle);
				outerLine.lineStyle.MidPointAnchors = areaChartApp.MidPointAnchors;

				// add to scene
				scene.Add (outerLine);

				// If the range crosses zero (min*max < 0) the fill closes on zero, otherwise on
				// the data minimum. Example: -5..10 closes on 0; 3..10 closes on 3.
				double baseline = dataValueMin*dataValueMax < 0 ? (double)0 : dataValueMin;

				ptsAdj[adjustedColCount] = new DataPoint (Axis.DataToPointLinearPlane (
					0,
					adjustedColCount-1,
					dataValueMin, 
					dataValueMax,
					axisLeftTopOffset,
					axisRightBottomOffset,
					adjustedColCount-1,
					baseline));

				ptsAdj[adjustedColCount+1] = new DataPoint (Axis.DataToPointLinearPlane (
					0,
					colCount-1,
					dataValueMin, 
					dataValueMax,
					axisLeftTopOffset,
					axisRightBottomOffset,
					0,
					baseline));

				Polygon poly = new Polygon (ptsAdj);
				poly.drawThickness = 1;
				Color colorAux = colorModel.GetFillColor(i, 0, 0);
				colorAux = Color.FromArgb(colorFill, colorAux.R, colorAux.G, colorAux.B);

				// periodic color modulation
				colorFill-=(100/rowCount);
				if (colorFill<0)
					colorFill = 0;

				poly.fillColor = colorAux; 
				scene.Add (poly);
			}
		}
	}
}
