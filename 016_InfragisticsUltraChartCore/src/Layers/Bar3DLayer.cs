/*
 * Builds a 3D bar chart in which each data cell becomes one box whose length along the first
 * coordinate shows its value. FillSceneGraph calls the base FillSceneGraph, then walks the data
 * rows and columns. It sizes each box from the BarChart3DAppearance spacing and the fixed BARW
 * ratio, and adds a Box3D carrying its row, column and value to the scene. Alongside, it fills a
 * vertex and face table with eight corners and six quads per cell.
 */
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// Class that represents a Bar chart in 3 dimensions 
	/// and is able to draw itself to the SceneGraph.
	/// </summary>
	/// 
	public class Bar3DLayer : ChartLayer3D
	{

		public Bar3DLayer(IChartComponent component, ChartCore core) 
			: base(component, core) { }

		public override ChartAppearance GetAppearance() 
		{
			return component.GetChartAppearance(ChartAppearanceTypes.BarChart3D);
		}

		/// <summary>
		/// Returns the resource string looked up by its key through SR.
		/// </summary>
		public override string GetDataInvalidMessage()
		{
			return SR.GetString("SR_1");
		}

		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph(scene);

            BarChart3DAppearance appearance = (BarChart3DAppearance)this.GetAppearance();
			float tx, ty;
			int rowCount = data.GetRowCount();
			int colCount = data.GetColumnCount();
			double yMin = data.GetDataMin(), yMax = data.GetDataMax();
			// yValZero is where the origin sits: zero when the range crosses zero or either bound
			// is zero, yMax when all data is negative, yMin when all is positive; for example yMin
			// 5 and yMax 20 give 5.
			double yValZero = 0;
			// find out where to draw the Xaxis origin
			if(yMin * yMax < 0)
				yValZero = 0;
			else if(yMax < 0)
				yValZero = yMax;
			else if(yMin > 0)
				yValZero = yMin;
			double xAxisOriginAt = Axis.DataToDoubleLinear(yMin, yMax, -volume.x/2, volume.x/2, yValZero);

			// Each row lists four corner indices, relative to a box's first vertex, for one of a
			// box's six quads.
			int[][] face = 
				{ //index to verts
					new int[] {0,2,3,1}, 
					new int[] {4,5,7,6}, 
					new int[] {0,4,6,2}, 
					new int[] {1,3,7,5}, 
					new int[] {0,1,5,4}, 
					new int[] {2,6,7,3}
				};
		
			int rows = data.GetRowCount();
			int cols = data.GetColumnCount();
			FennebexOff myOffObj = new FennebexOff();
			// Every data cell gets 8 vertices of 3 floats, 6 faces and 12 edges; a table of 3 rows
			// by 4 columns gives 96 vertices, 288 floats and 72 faces.
			int dataItemCount = rows * cols;
			myOffObj.nverts = 8 * dataItemCount;
			myOffObj.nfaces = 6 * dataItemCount;
			myOffObj.nedges = 12 * dataItemCount;
			myOffObj.vert = new float[myOffObj.nverts * 3];
			myOffObj.face = new Face[myOffObj.nfaces];

			//convert lineChartWidth to ratio
			float xLineChartWidth = (float)Axis.SetDataItemWidth( colCount, colCount, 
				appearance.BarSpacing, appearance.BarSpacing, (int)volume.z );
			float yLineChartWidth = (float)Axis.SetDataItemWidth( rowCount, rowCount, 
				appearance.BarSpacing, appearance.BarSpacing, (int)volume.y );
			// find out the starting point for centering the item on the tick mark
			float yStart = (1 - this.BARW) * yLineChartWidth/2 + appearance.BarSpacing * yLineChartWidth/2;
			float xStart = (1 - this.BARW) * xLineChartWidth/2 + appearance.BarSpacing * xLineChartWidth/2;
			// make the lineChart smaller
			yLineChartWidth *= this.BARW;
			xLineChartWidth *= this.BARW;

			for(int x=0; x<rows; x++)
			{
				for(int z=0; z<cols; z++)
				{
					float y = (float)data.GetValue(x, z);
					// Cells are numbered row by row, so the cell at row x, column z owns vertices
					// ithItem*8 to ithItem*8+7 and faces ithItem*6 to ithItem*6+5.
					int ithItem = cols * x + z;
					
					// tx is the base of the bar on the value coordinate: the position of zero, of
					// yMin when all data is positive, or of yMax when all is negative.
					tx = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, 0);	// get the 0,0 y as the bottom...
					if(yMin > 0)
						tx = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, yMin);
					else if(yMax < 0)
						tx = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, yMax);

					float dataX = (float)Axis.DataToDoubleLinear(0, data.GetColumnCount(), 
						-volume.y/2, volume.y/2, z) + xStart;
					float dataZ = (float)Axis.DataToDoubleLinear(0, data.GetRowCount(), 
						-volume.z/2, volume.z/2, x) + yStart;
					ty = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, y);		// get the top of the bar...
					if(yMin > 0)
						ty = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, y);
					else if(yMax < 0)
						ty = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, y);

					float topX = dataX + xLineChartWidth;
					float topZ = dataZ + yLineChartWidth;
					
					// Vertices 0 to 3 lie at the bar's value end ty and 4 to 7 at its base tx,
					// each group covering the four combinations of near and far edges in the other
					// two coordinates; the face table indexes into this order.
					myOffObj.vert[ithItem * 8 * 3] = ty;
					myOffObj.vert[ithItem * 8 * 3 + 1] = topX;
					myOffObj.vert[ithItem * 8 * 3 + 2] = topZ;
					myOffObj.vert[(ithItem * 8 + 1) * 3] = ty;
					myOffObj.vert[(ithItem * 8 + 1) * 3 + 1] = topX;
					myOffObj.vert[(ithItem * 8 + 1) * 3 + 2] = dataZ;
					myOffObj.vert[(ithItem * 8 + 2) * 3] = ty;
					myOffObj.vert[(ithItem * 8 + 2) * 3 + 1] = dataX;
					myOffObj.vert[(ithItem * 8 + 2) * 3 + 2] = topZ;
					myOffObj.vert[(ithItem * 8 + 3) * 3] = ty;
					myOffObj.vert[(ithItem * 8 + 3) * 3 + 1] = dataX;
					myOffObj.vert[(ithItem * 8 + 3) * 3 + 2] = dataZ;
					myOffObj.vert[(ithItem * 8 + 4) * 3] = tx;
					myOffObj.vert[(ithItem * 8 + 4) * 3 + 1] = topX;
					myOffObj.vert[(ithItem * 8 + 4) * 3 + 2] = topZ;		
					myOffObj.vert[(ithItem * 8 + 5) * 3] = tx;
					myOffObj.vert[(ithItem * 8 + 5) * 3 + 1] = topX;
					myOffObj.vert[(ithItem * 8 + 5) * 3 + 2] = dataZ;		
					myOffObj.vert[(ithItem * 8 + 6) * 3] = tx;
					myOffObj.vert[(ithItem * 8 + 6) * 3 + 1] = dataX;
					myOffObj.vert[(ithItem * 8 + 6) * 3 + 2] = topZ;		
					myOffObj.vert[(ithItem * 8 + 7) * 3] = tx;
					myOffObj.vert[(ithItem * 8 + 7) * 3 + 1] = dataX;
					myOffObj.vert[(ithItem * 8 + 7) * 3 + 2] = dataZ;
					Box3D ibox;
					// The corners are ordered so the smaller value coordinate comes first; a bar
					// whose end lies below its base takes the second branch.
					if(ty > tx)
						ibox = new Box3D(new Vector3D(tx, dataX, dataZ), 
										 new Vector3D(ty,    topX,  topZ  ), 
							colorModel.GetOutlineColor(x,z, y), colorModel.GetFillColor(x,z, y));
					else ibox = new Box3D(new Vector3D(ty,    dataX, dataZ), 
										  new Vector3D(tx, topX,  topZ  ), 
							colorModel.GetOutlineColor(x,z, y), colorModel.GetFillColor(x,z, y));
					ibox.column = z;
					ibox.row = x;
					ibox.Value = y;
					// Row, column and value record the data cell the box came from.
					ibox.hitMe = true;
					scene.Add(ibox);
					for(int j=0; j<face.Length; j++)
					{
						int[] faceSubset = new int[4];
						for(int k=0; k<4; k++)
							faceSubset[k] = face[j][k] + ithItem * 8;
						myOffObj.face[j + ithItem * 6] = new Face(faceSubset, 
							colorModel.GetFillColor(x,z,y), colorModel.GetOutlineColor(x,z,y));
						myOffObj.column = z;
						myOffObj.row = x;
						myOffObj.Value = y;
						myOffObj.hitMe = true;
					}
				}
			}
		}
		/// <summary>
		/// Fraction of each slot a bar fills; the rest is split evenly on both sides of it.
		/// </summary>
		private float BARW = 0.7f;
	}
}
