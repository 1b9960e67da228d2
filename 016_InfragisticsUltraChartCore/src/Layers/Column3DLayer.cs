/*
 * Builds a 3D column chart in which each data cell becomes an upright box whose height on the y
 * coordinate shows its value, with data columns spread along x and rows along z. FillSceneGraph
 * calls the base FillSceneGraph and reads ColumnSpacing from the ColumnChart3DAppearance. For each
 * cell it then computes the box footprint from that spacing and the fixed BARW ratio, and adds a
 * Box3D tagged with its row, column and value. It also fills a vertex table with eight corners per
 * cell.
 */
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// Summary description for Column3DLayer.
	/// </summary>
	public class Column3DLayer : ChartLayer3D
	{
		public Column3DLayer(IChartComponent component, ChartCore core) 
			: base(component, core) { }

		public override ChartAppearance GetAppearance() 
		{
			return component.GetChartAppearance(ChartAppearanceTypes.ColumnChart3D);
		}

		public override string GetDataInvalidMessage()
		{
			// Returns the resource string looked up by its key through SR.
			return SR.GetString("SR_3");
		}
		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph(scene);

            ColumnChart3DAppearance appearance = (ColumnChart3DAppearance)this.GetAppearance();
			// gap drives both the slot width from Axis.SetDataItemWidth and the start offset
			// computed below.
			int gap = appearance.ColumnSpacing;
			float tx, ty;
			int colCount = data.GetColumnCount();
			int rowCount = data.GetRowCount();
			double yMin = data.GetDataMin(), yMax = data.GetDataMax();
			int rows = data.GetRowCount();
			int cols = data.GetColumnCount();
			FennebexOff myOffObj = new FennebexOff();
			int dataItemCount = rows * cols;
			// Each cell gets 8 vertices of 3 floats, 6 faces and 12 edges; 2 rows by 5 columns
			// give 80 vertices in 240 floats.
			myOffObj.nverts = 8 * dataItemCount;
			myOffObj.nfaces = 6 * dataItemCount;
			myOffObj.nedges = 12 * dataItemCount;
			myOffObj.vert = new float[myOffObj.nverts * 3];
			myOffObj.face = new Face[myOffObj.nfaces];

			//convert lineChartWidth to ratio
			float yLineChartWidth = (float)Axis.SetDataItemWidth( rowCount, rowCount, 
				gap, gap, (int)volume.x );
			float xLineChartWidth = (float)Axis.SetDataItemWidth( colCount, colCount, 
				gap, gap, (int)volume.z );

			// The origin value is zero when the range crosses zero or touches it, yMax when all
			// data is negative and yMin when all is positive.
			double yValOrigin = 0;
			// find out where to draw the Xaxis origin
			if(yMin * yMax < 0)
				yValOrigin = 0;
			else if(yMax < 0)
				yValOrigin = yMax;
			else if(yMin > 0)
				yValOrigin = yMin;
			double yAxisOriginAt = Axis.DataToDoubleLinear(yMin, yMax, -volume.y/2, volume.y/2, yValOrigin);
		
			// find out the starting point for centering the item on the tick mark
			float xStart = (1 - this.BARW) * xLineChartWidth/2 + gap * xLineChartWidth/2;
			float yStart = (1 - this.BARW) * yLineChartWidth/2 + gap * yLineChartWidth/2;
			// make the lineChart smaller
			xLineChartWidth *= this.BARW;
			yLineChartWidth *= this.BARW;

			for(int x=0; x<rows; x++)
			{
				for(int z=0; z<cols; z++)
				{
					float y = (float)data.GetValue(x, z);
					int ithItem = cols * x + z;
					float dataX = (float)Axis.DataToDoubleLinear(0, data.GetColumnCount(), 
						-volume.x/2, volume.x/2, z) + xStart;
					// tx is the column's base height: the position of zero, of yMin when all data
					// is positive, or of yMax when all is negative.
					tx = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, 0);	// get the 0,0 y as the bottom...
					if(yMin > 0)
						tx = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, yMin);
					else if(yMax < 0)
						tx = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, yMax);

					float dataZ = (float)Axis.DataToDoubleLinear(0, data.GetRowCount(), 
						-volume.z/2, volume.z/2, x) + yStart;
					float topX = dataX + xLineChartWidth;
					ty = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, y);		// get the top of the bar...
					if(yMin > 0)
						ty = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, y);
					else if(yMax < 0)
						ty = (float)Axis.DataToDoubleLinear(yMin, yMax, 0, volume.y, y);

					float topZ = dataZ + yLineChartWidth;
					// Vertices 0 to 3 sit at the far x edge topX and 4 to 7 at dataX; in each
					// group the first two are at the value height ty and the last two at the base
					// tx, alternating far and near z.
					myOffObj.vert[ithItem * 8 * 3] = topX;
					myOffObj.vert[ithItem * 8 * 3 + 1] = ty;
					myOffObj.vert[ithItem * 8 * 3 + 2] = topZ;
					myOffObj.vert[(ithItem * 8 + 1) * 3] = topX;
					myOffObj.vert[(ithItem * 8 + 1) * 3 + 1] = ty;
					myOffObj.vert[(ithItem * 8 + 1) * 3 + 2] = dataZ;
					myOffObj.vert[(ithItem * 8 + 2) * 3] = topX;
					myOffObj.vert[(ithItem * 8 + 2) * 3 + 1] = tx;
					myOffObj.vert[(ithItem * 8 + 2) * 3 + 2] = topZ;
					myOffObj.vert[(ithItem * 8 + 3) * 3] = topX;
					myOffObj.vert[(ithItem * 8 + 3) * 3 + 1] = tx;
					myOffObj.vert[(ithItem * 8 + 3) * 3 + 2] = dataZ;
					myOffObj.vert[(ithItem * 8 + 4) * 3] = dataX;
					myOffObj.vert[(ithItem * 8 + 4) * 3 + 1] = ty;
					myOffObj.vert[(ithItem * 8 + 4) * 3 + 2] = topZ;		
					myOffObj.vert[(ithItem * 8 + 5) * 3] = dataX;
					myOffObj.vert[(ithItem * 8 + 5) * 3 + 1] = ty;
					myOffObj.vert[(ithItem * 8 + 5) * 3 + 2] = dataZ;		
					myOffObj.vert[(ithItem * 8 + 6) * 3] = dataX;
					myOffObj.vert[(ithItem * 8 + 6) * 3 + 1] = tx;
					myOffObj.vert[(ithItem * 8 + 6) * 3 + 2] = topZ;		
					myOffObj.vert[(ithItem * 8 + 7) * 3] = dataX;
					myOffObj.vert[(ithItem * 8 + 7) * 3 + 1] = tx;
					myOffObj.vert[(ithItem * 8 + 7) * 3 + 2] = dataZ;
					Box3D ibox;
					// The corners are ordered so the smaller y comes first; a column whose top
					// lies below its base takes the second branch.
					if(tx < ty)
						ibox = new Box3D(new Vector3D(dataX, tx, dataZ), 
										 new Vector3D(topX,  ty, topZ), 
							colorModel.GetOutlineColor(x,z, y), colorModel.GetFillColor(x,z, y));
					else ibox = new Box3D(new Vector3D(dataX, ty, dataZ), 
										  new Vector3D(topX,  tx, topZ), 
							colorModel.GetOutlineColor(x,z, y), colorModel.GetFillColor(x,z, y));
					ibox.column = z;
					ibox.row = x;
					ibox.Value = y;
					ibox.hitMe = true;
					scene.Add(ibox);
				}
			}
		}
		/// <summary>
		/// Fraction of each slot a column fills; the remainder is split evenly on both sides.
		/// </summary>
		private float BARW = 0.7f;
	}
}
