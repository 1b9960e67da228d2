/*
 * Renders a 3D heat map. Each data value becomes a vertex whose height comes from
 * Axis3D.DataTo3DLinearSpace and whose color GetAltitudeColor interpolates between two color-model
 * colors. Each 2x2 block of neighbouring vertices becomes one double-sided quad, added to the
 * scene with a row and column for hit testing. FillSceneGraph draws these quads with smoothing
 * switched off and face culling off, then restores anti-aliasing at the end. ValidateDataForChart
 * rejects data with fewer than two rows or columns, since no quad can be formed then.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Shared;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Appearance;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// 3D heat map chart layer.
	/// </summary>
	public class Heatmap3DLayer : ChartLayer3D
	{
		private Random rnd = new Random();

		public Heatmap3DLayer(IChartComponent component, ChartCore core) : base(component, core) 
		{
		}


		public override ChartAppearance GetAppearance()
		{
			return this.component.GetChartAppearance(ChartAppearanceTypes.HeatMapChart);
		}


		public override string GetDataInvalidMessage()
		{
			return SR.GetString("SR_4");
		}


		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph(scene);
			
			HeatMapChartAppearance appearance = (HeatMapChartAppearance)GetAppearance();

			GraphicsContext gc = new GraphicsContext();
			gc.SetRenderingMode(SmoothingMode.None);
			scene.Add(gc);

			// Face culling is turned off so quads show from either side; each quad also carries
			// two faces with opposite winding.
			scene.Add(Epoch.GetTypeOf(EpochType.FaceCullingOff));

			double dataMin = data.GetDataMin();
			double dataMax = data.GetDataMax();
			float val = 0;
			int rowCount = data.GetRowCount();
			int columnCount = data.GetColumnCount();

			// The gradient ends are the color model's fill for the first cell at value 0 and for
			// the last cell at the data maximum; GetAltitudeColor places every cell between these
			// two.
			Color fillColor = colorModel.GetFillColor(0, 0, 0);
			Color endColor = colorModel.GetFillColor(rowCount - 1, columnCount - 1, data.GetDataMax());

			Vector3D[,] pointGrid = new Vector3D[rowCount, columnCount];
			Color[,] colorGrid = new Color[rowCount, columnCount];
			for (int Row = 0; Row < rowCount; Row++)
			{
				for (int col = 0; col < columnCount; col++)
				{

					val = (float)data.GetValue(Row,col);
					// Row and column give the position in the grid's plane and val gives the
					// height; the point is stored in pointGrid at [Row,col], with the matching
					// color at the same index in colorGrid.
					Vector3D p = Axis3D.DataTo3DLinearSpace(this.volume, dataMin, dataMax, val, this.data, col, Row);

					// Every point gets the same 0.25 offset on all three axes, so the surface
					// shifts as a whole and its shape is unchanged.
					p.x+=0.25f; p.y+=0.25f; p.z+=0.25f;
					pointGrid[Row,col] = p;
					colorGrid[Row,col] = GetAltitudeColor(fillColor, endColor, val);
				}
			}
			// RenderQuality is cast to int and decreased by one; a result below 1 takes the direct
			// quad path, and any other result runs the block below before emitting quads.
			int rq = (int)appearance.RenderQuality;
			rq--;
			
			if (rq < 1)
			{
				printMultiplesTrueQuality(pointGrid, colorGrid, rowCount, columnCount, scene);
			}
			else
			{
				Vector3D[,] newPointGrid = null;
				Color[,] newColorGrid = null;

				int rows = (columnCount - 1) * 2 + 1;
				int cols = (rowCount - 1) * 2 + 1;

				newColorGrid = new Color[cols, rows];
				newPointGrid = new Vector3D[cols, rows];

				float x;
				float y;
				float z;

				int Row = 0;
				for (int r = 0; r < cols; r = r+2)
				{
					int col = columnCount - 1;
					for (int c = rows-1; c > 0; c = c-2)
					{
						newPointGrid[r,c] = new Vector3D(pointGrid[Row,col].x,pointGrid[Row,col].y,pointGrid[Row,col].z);
						newColorGrid[r,c] = Color.FromArgb((int)this.colorModel.GetAlpha(),(int)colorGrid[Row,col].R,(int)colorGrid[Row,col].G,(int)colorGrid[Row,col].B);
						newPointGrid[r,c-2] = new Vector3D(pointGrid[Row,col-1].x,pointGrid[Row,col-1].y,pointGrid[Row,col-1].z);
						newColorGrid[r,c-2] = Color.FromArgb((int)this.colorModel.GetAlpha(),(int)colorGrid[Row,col-1].R,(int)colorGrid[Row,col-1].G,(int)colorGrid[Row,col-1].B);
						
						x = (newPointGrid[r,c].x + newPointGrid[r,c-2].x) / 2;
						y = (newPointGrid[r,c].y + newPointGrid[r,c-2].y) / 2;
						z = (newPointGrid[r,c].z + newPointGrid[r,c-2].z) / 2;

						newPointGrid[r,c-1] = new Vector3D(x,y,z);
						newColorGrid[r,c-1] = this.ScaleColor(newColorGrid[r,c],newColorGrid[r,c-2]);
						col--;
					}
					Row++;
				}
				
				Row = 0;
				Vector3D point1;
				Vector3D point2;
				for (int r = 1; r < cols; r = r +2)
				{
					for (int c = rows - 1; c >= 0; c = c-2)
					{
						point1 = newPointGrid[r-1,c];
						point2 = newPointGrid[r+1,c];
						x = (point1.x + point2.x) / 2;
						y = (point1.y + point2.y) / 2;
						z = (point1.z + point2.z) / 2;

						newPointGrid[r,c] = new Vector3D(x,y,z);
						
						newColorGrid[r,c] = this.ScaleColor(newColorGrid[r-1,c],newColorGrid[r+1,c]);					
					}
				}

				Vector3D vertex1;
				Vector3D vertex2;
				for (int r = 1; r < cols-1;r = r + 2)
				{
					for (int c = rows - 2; c > 0; c = c - 2)
					{
						point1 = newPointGrid[r-1,c];
						point2 = newPointGrid[r+1,c];
						vertex1 = newPointGrid[r,c-1];
						vertex2 = newPointGrid[r,c+1];
						x = (point1.x + point2.x + vertex1.x + vertex2.x)/4;
						y = (point1.y + point2.y + vertex1.y + vertex2.y)/4;
						z = (point1.z + point2.z + vertex1.z + vertex2.z)/4;
						newPointGrid[r,c] = new Vector3D(x,y,z);

						Color horzColor = this.ScaleColor(newColorGrid[(r-1),c],newColorGrid[(r+1),c]);
						Color vertColor = this.ScaleColor(newColorGrid[r,(c-1)],newColorGrid[r,(c+1)]);

						newColorGrid[r,c] = this.ScaleColor(horzColor, vertColor);

					}
				}
				int rowCount2 = 0;
				int colCount2 = 0;
				// Quads here are built from the original grid, as in the lower quality path, and
				// report the same hit row and column.
				for (int r = 0; r < rowCount - 1; r++)
				{
					
					rowCount2 = r;
					for (int c = columnCount-1 ; c > 0 ; c--)
					{
					
						colCount2 = c - 1;

						FennebexOff off = new FennebexOff();

						off.nverts = 4;
						off.nfaces = 2;
						off.nedges = 4;
				
						off.vert = new float[off.nverts * 3];
						off.face = new Face[off.nfaces];

						off.vert[6] = pointGrid[r+1,c-1].x; off.vert[7] = pointGrid[r+1,c-1].y; off.vert[8] = pointGrid[r+1,c-1].z;

						off.vert[3] = pointGrid[r,c-1].x; off.vert[4] = pointGrid[r,c-1].y; off.vert[5] = pointGrid[r,c-1].z;
				
						off.vert[0] = pointGrid[r,c].x;  off.vert[1] = pointGrid[r,c].y; off.vert[2] = pointGrid[r,c].z;

						off.vert[9] = pointGrid[r+1,c].x; off.vert[10] = pointGrid[r+1,c].y; off.vert[11] = pointGrid[r+1,c].z;

						off.face[0] = new Face(new int[4]{0, 1, 2, 3}, colorGrid[r,c],this.colorModel.GetOutlineColor(r,c,0));

						off.face[1] = new Face(new int[4]{3, 2, 1, 0}, colorGrid[r,c],this.colorModel.GetOutlineColor(r,c,0));

						off.hitMe = true;
						off.row = rowCount2;
						off.column = colCount2;

						scene.Add(off);
					}
				}
				
			}

			// A new context restores anti-aliasing for whatever the scene draws after this layer.
			gc = new GraphicsContext();
			gc.SetRenderingMode(SmoothingMode.AntiAlias);
			scene.Add(gc);

			
		}
		/// <summary>
		/// Interpolates along the straight RGB line from startColor to endColor by where val sits
		/// between the data min and max, in whole steps, over a length equal to the floor of the
		/// RGB distance between the colors; the color model's alpha replaces the inputs' alpha.
		/// Example: start (0,0,0), end (255,0,0), min 0, max 10, val 5: colorLength 255,
		/// valLocation 0.5, stepLocation 127, so newR = 0 + 127*255/255 = 127, giving (127,0,0).
		/// </summary>
		protected Color GetAltitudeColor(System.Drawing.Color startColor, System.Drawing.Color endColor, double val)
		{
			// Equal ends need no interpolation and return the start color with the model's alpha.
			if (startColor.Equals(endColor) == true)
			{
				return Color.FromArgb((int)this.colorModel.GetAlpha(),startColor);
			}
			
			int rRange = endColor.R - startColor.R;
			int gRange = endColor.G - startColor.G;
			int bRange = endColor.B - startColor.B;

			int colorLength = (int)Math.Floor(Math.Sqrt((rRange * rRange) + (gRange * gRange) + (bRange * bRange)));
			double valLocation = (val - this.data.GetDataMin())/(this.data.GetDataMax() - this.data.GetDataMin());

			int stepLocation = (int)(colorLength * valLocation);

			// Integer division truncates each channel; the clamps below keep results in 0..255
			// when val lies outside the data range.
			int newR = (startColor.R) + ((stepLocation * (endColor.R - startColor.R))/colorLength);
			int newG = (startColor.G) + ((stepLocation * (endColor.G - startColor.G))/colorLength);
			int newB = (startColor.B) + ((stepLocation * (endColor.B - startColor.B))/colorLength);

			if (newR < 0) newR = 0;
			if (newR > 255) newR = 255;
			if (newG < 0) newG = 0;
			if (newG > 255) newG = 255;
			if (newB < 0) newB = 0;
			if (newB > 255) newB = 255;

			Color newC = Color.FromArgb((int)this.colorModel.GetAlpha(),newR,newG,newB);
			return newC;
		}
		//Averages two colors
		protected Color ScaleColor(Color startColor, Color endColor)
		{
			// Each RGB channel is the truncated integer mean, and alpha comes from startColor
			// alone: (255,0,0) and (0,0,255) give (127,0,127).
			Color scaledColor = Color.FromArgb(startColor.A,(startColor.R + endColor.R)/2,(startColor.G + endColor.G)/2,(startColor.B + endColor.B)/2);
			return scaledColor;	
		}		
		//Validates that we have enough data to draw a 3D heat map chart
		protected override void ValidateDataForChart()
		{
			// A quad needs two neighbouring rows and two neighbouring columns, so at least a 2x2
			// grid is required; dataIsValid is assigned on both branches, so each call overwrites
			// the previous result.
			if ((this.data.GetColumnCount() < 2) || (this.data.GetRowCount() < 2))
			{
				dataIsValid = false;
			}
			else
			{
				dataIsValid = true;
			}
		}
		/// <summary>
		/// Emits one quad per pair of adjacent rows and adjacent columns, walking columns from last
		/// to first: a 3x4 grid gives 2*3 = 6 quads. The vertices run (r,c), (r,c-1), (r+1,c-1),
		/// (r+1,c), and the two faces list the same corners in opposite order. Both faces use the
		/// color of the (r,c) corner and the outline color the model gives for that cell.
		/// </summary>
		private void printMultiplesTrueQuality(Vector3D[,] pointGrid, Color[,] colorGrid, int rowCount, int colCount, SceneGraph scene)
		{
			for (int r = 0; r < rowCount - 1; r++)
			{
				for (int c = colCount-1 ; c > 0 ; c--)
				{
					FennebexOff off = new FennebexOff();

					off.nverts = 4;
					off.nfaces = 2;
					off.nedges = 4;
				
					off.vert = new float[off.nverts * 3];
					off.face = new Face[off.nfaces];

					// Vertex k occupies vert[3k] to vert[3k+2]; only the index matters, not the
					// order of assignment.
					off.vert[6] = pointGrid[r+1,c-1].x; off.vert[7] = pointGrid[r+1,c-1].y; off.vert[8] = pointGrid[r+1,c-1].z;

					off.vert[3] = pointGrid[r,c-1].x; off.vert[4] = pointGrid[r,c-1].y; off.vert[5] = pointGrid[r,c-1].z;
				
					off.vert[0] = pointGrid[r,c].x;  off.vert[1] = pointGrid[r,c].y; off.vert[2] = pointGrid[r,c].z;

					off.vert[9] = pointGrid[r+1,c].x; off.vert[10] = pointGrid[r+1,c].y; off.vert[11] = pointGrid[r+1,c].z;

					off.face[0] = new Face(new int[4]{0, 1, 2, 3}, colorGrid[r,c],this.colorModel.GetOutlineColor(r,c,0));

					off.face[1] = new Face(new int[4]{3, 2, 1, 0}, colorGrid[r,c],this.colorModel.GetOutlineColor(r,c,0));

					// Hit testing reports row r and column c - 1, the lower indices of the block's
					// corners.
					off.hitMe = true;
					off.row = r;
					off.column = c - 1;

					scene.Add(off);
				}
			}
		}
	}
}
