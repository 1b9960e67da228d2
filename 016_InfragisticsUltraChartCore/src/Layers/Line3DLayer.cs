/*
 * Draws a 3D line chart as one ribbon per data row. Each segment joining the values of two
 * neighbouring columns becomes a box whose corners Axis.DataToDoubleLinear maps into the chart
 * volume. The box sits at the row's depth and is tagged with row, column and value for hit
 * testing. FillSceneGraph walks rows and columns and hands each segment to DrawTopHorzPlain; a
 * single-column row yields one level segment.
 */
using System;
using System.Drawing;

using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// 3D line chart layer.
	/// </summary>
	public class Line3DLayer : ChartLayer3D
	{
		public Line3DLayer(IChartComponent component, ChartCore core) : base(component, core) 
		{
		}

		public override ChartAppearance GetAppearance()
		{
			return this.component.GetChartAppearance(ChartAppearanceTypes.Line);
		}

		public override string GetDataInvalidMessage()
		{
			return SR.GetString("SR_5");
		}

		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph(scene);

			LineChartAppearance appearance = (LineChartAppearance)GetAppearance();

			double dataMin = data.GetDataMin();
			double dataMax = data.GetDataMax();

			int rowCount = data.GetRowCount();
			int columnCount = data.GetColumnCount();

			// With several columns the last column has no successor, so segments stop one early: 4
			// columns give segments 0-1, 1-2 and 2-3. A single column keeps adjustment at 0 and
			// draws one segment.
			int adjustment = 0;
			if (data.GetColumnCount() > 1) adjustment++;
		
			for (int i = 0; i < rowCount; i++)
			{
				// The whole row's ribbon shares the fill color of column 0, while the outline
				// color is requested for each point with its value.
				Color fillColor = colorModel.GetFillColor(i, 0, 0);

				for (int j = 0; j < columnCount - adjustment; j++)
				{
					float val = (float)data.GetValue(i, j);

					// A single column has no next value, so the segment stays level at val.
					// Passing 2 as the column count makes column 0 and column+1 the two ends of
					// the x range, so the segment spans the full width.
					float valnext = (columnCount == 1) ? val : (float)data.GetValue(i, j+1);

					Color outlineColor = colorModel.GetOutlineColor(i, j, val);

					DrawTopHorzPlain(dataMin, dataMax, rowCount, (columnCount==1)?2:columnCount, val, valnext, i, j, 0.60f, scene, fillColor, outlineColor);
				}
			}
		}

		private void DrawTopHorzPlain1(double DataMin, double DataMax, int rowCount, int columnCount, float val, float valnext, int row, int column, float gap, SceneGraph scene, Color fillColor, Color outlineColor)
		{

			FennebexOff frontbar = new FennebexOff();

			frontbar.nverts = 4;
			frontbar.nfaces = 1;
			frontbar.nedges = 4;
				
			frontbar.vert = new float[frontbar.nverts*3];
			frontbar.face = new Face[frontbar.nfaces];

			frontbar.vert[3] = (float)Axis.DataToDoubleLinear(0,columnCount-1, 0,volume.x,column+0);
			frontbar.vert[4] = (float)Axis.DataToDoubleLinear(DataMin,DataMax, 0,volume.y,val);
			frontbar.vert[5] = (float)Axis.DataToDoubleLinear(0,rowCount, 0,volume.z,row+gap);

			frontbar.vert[0] = (float)Axis.DataToDoubleLinear(0,columnCount-1, 0,volume.x,column+0);
			frontbar.vert[1]= (float)Axis.DataToDoubleLinear(DataMin,DataMax, 0,volume.y,val);
			frontbar.vert[2]= (float)Axis.DataToDoubleLinear(0,rowCount, 0,volume.z,row+0);

			frontbar.vert[6]= (float)Axis.DataToDoubleLinear(0,columnCount-1, 0,volume.x,column+1);
			frontbar.vert[7] = (float)Axis.DataToDoubleLinear(DataMin,DataMax, 0,volume.y,valnext);
			frontbar.vert[8]= (float)Axis.DataToDoubleLinear(0,rowCount, 0,volume.z,row+0);

			frontbar.vert[9] = (float)Axis.DataToDoubleLinear(0,columnCount-1, 0,volume.x,column+1);
			frontbar.vert[10]= (float)Axis.DataToDoubleLinear(DataMin,DataMax, 0,volume.y,valnext);
			frontbar.vert[11] = (float)Axis.DataToDoubleLinear(0,rowCount, 0,volume.z,row+gap);

			int[] intArray = new int[] { 0, 1, 3, 2 };
			frontbar.face[0] = new Face(intArray, fillColor,outlineColor);

			frontbar.column = column;
			frontbar.row = row;
			frontbar.Value = val;
			frontbar.hitMe = true;
			
			scene.Add(frontbar);
			
		}
		/// <summary>
		/// Builds an 8-vertex, 6-face box for one segment. x runs from column to column+1 over the
		/// range 0..columnCount-1, and y follows val at the start and valnext at the end. z spans
		/// row to row+gap over 0..rowCount, so a gap below 1 leaves part of each row slot empty
		/// between ribbons.
		/// </summary>
		private void DrawTopHorzPlain(double DataMin, double DataMax, int rowCount, int columnCount, float val, float valnext, int row, int column, float gap, SceneGraph scene, Color fillColor, Color outlineColor)
		{

			FennebexOff bar = new FennebexOff();

			bar.nverts = 8;
			bar.nfaces = 6;

			bar.face = new Face[bar.nfaces];
			// The four base corners, in order, are (column, val, row+gap), (column, val, row),
			// (column+1, valnext, row) and (column+1, valnext, row+gap), stored as x,y,z triples.
			float[] bottomVerts = new float[] {
				(float)Axis.DataToDoubleLinear(0,columnCount-1, 0,volume.x,column+0),  (float)Axis.DataToDoubleLinear(DataMin,DataMax, 0,volume.y,val),  (float)Axis.DataToDoubleLinear(0,rowCount, 0,volume.z,row+gap),
				(float)Axis.DataToDoubleLinear(0,columnCount-1, 0,volume.x,column+0),(float)Axis.DataToDoubleLinear(DataMin,DataMax, 0,volume.y,val),(float)Axis.DataToDoubleLinear(0,rowCount, 0,volume.z,row+0),
				(float)Axis.DataToDoubleLinear(0,columnCount-1, 0,volume.x,column+1),(float)Axis.DataToDoubleLinear(DataMin,DataMax, 0,volume.y,valnext),(float)Axis.DataToDoubleLinear(0,rowCount, 0,volume.z,row+0),
				(float)Axis.DataToDoubleLinear(0,columnCount-1, 0,volume.x,column+1),(float)Axis.DataToDoubleLinear(DataMin,DataMax, 0,volume.y,valnext),(float)Axis.DataToDoubleLinear(0,rowCount, 0,volume.z,row+gap)};
			bar.vert = new float[24];
			bottomVerts.CopyTo(bar.vert, 0);

			// Vertices 4 to 7 copy 0 to 3 with 5 added to y (indices 1, 4, 7 and 10 are the y
			// components), giving the ribbon a fixed thickness of 5 volume units whatever the data
			// range.
			for (int i = 0; i < 12; i++)
			{
				bar.vert[12 + i] = bar.vert[i];
				switch (i)
				{
					case  1: case 4: case 7: case 10:
						bar.vert[12 + i] = bar.vert[i] + 5;
						break;
					default:
						break;
				}
			}

			// Faces 0 and 1 are the two horizontal quads, 2 and 3 are the sides at depths row and
			// row+gap, and 4 and 5 are the end caps at column+1 and column.
			bar.face[0] = new Face(new int[4] { 0, 1, 2, 3 }, fillColor, outlineColor);
			bar.face[1] = new Face(new int[4] { 7, 6, 5, 4 }, fillColor, outlineColor);
			bar.face[2] = new Face(new int[4] { 5, 6, 2, 1 }, fillColor, outlineColor);
			bar.face[3] = new Face(new int[4] { 3, 7, 4, 0 }, fillColor, outlineColor);
			// End caps get a transparent outline unless column is 0 or columnCount-1, so where
			// neighbouring segments meet no edge line is drawn.
			if ( !((column==0) ||(column == columnCount-1)) )
			{
				bar.face[4] = new Face(new int[4] { 2, 6, 7, 3 }, fillColor, System.Drawing.Color.Transparent);	
				bar.face[5] = new Face(new int[4] { 4, 5, 1, 0 }, fillColor,  System.Drawing.Color.Transparent);
			}
			else
			{
				bar.face[4] = new Face(new int[4] { 2, 6, 7, 3 }, fillColor, outlineColor);

				bar.face[5] = new Face(new int[4] { 4, 5, 1, 0 }, fillColor,  outlineColor);
			}
			bar.column = column;
			bar.row = row;
			bar.Value = val;
			bar.hitMe = true;
			
			scene.Add(bar);
			
		}
	}
}
