#region Using directives

using System;
using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Shared.Styles;
#endregion //Using directives


namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// This is the 3DAreaChartLayer class. This class handles the placement and calculation of a 3D chart of Type Area.
	/// </summary>
	public class Area3DLayer : ChartLayer3D 
	{
		//Constructor requires an ICharComponent as the container for this Area3DLayer.
		public Area3DLayer(IChartComponent component, ChartCore core) : base(component, core) { }

		//Overriding ChartLayer's GetAppearance function - This returns an AreaChartAppearance class.
		public override ChartAppearance GetAppearance() 
		{
			return this.component.GetChartAppearance(ChartAppearanceTypes.Area);
		}

		/// <summary>
		/// Returns a message to indicate that there is no data available to view. This message
		/// is adapted by the AdapterLayer and loaded into a visible string any time the data
		/// validation returns a false and a message has to be displayed rather than prematurely exit.
		/// </summary>
		/// <returns></returns>
		public override string GetDataInvalidMessage() 
		{
			return SR.GetString("SR_0");
		}
        
		/// <summary>
		/// Method that analyzes the data and returns a Scenegraph that contains the polygons needed to draw this chart.
		/// </summary>
		/// <param name="scene"></param> 
		public override void FillSceneGraph(SceneGraph scene) 
		{
			base.FillSceneGraph(scene);
			AreaChartAppearance appearance = (AreaChartAppearance)this.GetAppearance();

			scene.Add(Epoch.FaceWiseDrawing());
			scene.Add(Epoch.GetTypeOf(EpochType.FaceCullingOff));

			double min = this.data.GetDataMin(),
				max = this.data.GetDataMax();
			Point care = this.outerBounds.Location;
			Point maxCare = new Point(this.outerBounds.Right, this.outerBounds.Bottom);

			int rowCount = this.data.GetRowCount(),
				columnCount = this.data.GetColumnCount();
            
			Random rnd = new Random();
			int pad = 0;
			// With several columns, each area segment joins column col to col + 1, so the last
			// column starts none. For example, 5 columns make 4 segments.
			if (this.data.GetColumnCount() > 1) 
			{
				pad++;
			}
			// The alpha of the first fill sets the opacity of the first row. When that alpha is
			// below 255, each later row loses 100 / rowCount, floored at 0.
			int topAlpha = this.colorModel.GetFillColor(0, 0, 0).A;
			Color volumeRenderedColor = Color.Red;
			double zero = 0.0;

			// Picks the baseline the areas are drawn down to. It is 0 when the data crosses zero,
			// max when all values are negative, and min when all are positive.
			if ( (min * max) < 0) 
			{
				zero = 0.0;
			} 
			else if (max < 0) 
			{
				zero = max;
			} 
			else if (min > 0) 
			{
				zero = min;
			}
			float zeroMappedToY = (float) Axis.DataToDoubleLinear(min, (double) max, 0f, (double) this.volume.y, zero);
			// Each row's slab is 0.7 of one row's share of depth. For example, 4 rows in a depth
			// of 300 gives 0.7 * 300 / 4 = 52.5.
			float zwidth = (float) Axis.DataToDoubleLinear(0.0, (double) this.data.GetRowCount(), 0.0, (double) this.volume.z, 0.7);

			FennebexOff ifgone, ifgtwo;
			Color fillColor, outlineColor;
			float tempValue, nextTempValue;
			float totalItems;
			for (int row = 0; row < rowCount; row ++) 
			{
				volumeRenderedColor = this.colorModel.GetFillColor(row, 0, 0);
				volumeRenderedColor = Color.FromArgb( topAlpha , volumeRenderedColor.R, volumeRenderedColor.G, volumeRenderedColor.B);
				if (topAlpha != 0xFF)
					topAlpha -= 0x64 / rowCount;
				if (topAlpha < 0)
				{
					topAlpha = 0;
				}
				for (int col = 0; col < columnCount - pad; col ++) 
				{
					tempValue = (float) this.data.GetValue(row, col);
					// A single column uses the same value for both ends, so the slab is flat. Its
					// x span comes from treating the count as 2.
					nextTempValue = (columnCount == 1) ? tempValue : (float) this.data.GetValue(row, col + 1);

					fillColor = volumeRenderedColor;
					outlineColor = this.colorModel.GetOutlineColor(row, col, tempValue);
					Vector3D topHalf1							=	new Vector3D((float) Axis.DataToDoubleLinear(0.0, (double) ((columnCount == 1 ) ? 2 : columnCount) - 1.0, 0.0, (double) this.volume.x, col),
						(float) Axis.DataToDoubleLinear(min, (double) max, 0.0, (double) this.volume.y, tempValue),
						(float) Axis.DataToDoubleLinear(0.0, (double) this.data.GetRowCount(), 0.0, (double) this.volume.z, row));
					Vector3D topHalf2							=	new Vector3D((float) Axis.DataToDoubleLinear(0.0, (double) ((columnCount == 1 ) ? 2 : columnCount) - 1.0, 0.0, (double) this.volume.x, col + 1),
						(float) Axis.DataToDoubleLinear(min, (double) max, 0.0, (double) this.volume.y, nextTempValue),
						(float) Axis.DataToDoubleLinear(0.0, (double) this.data.GetRowCount(), 0.0, (double) this.volume.z, row));
					
					// The type picks a face list. 0 adds the left end cap, 2 adds the right cap,
					// and 1 is a middle segment with no caps.
					if (col == 0) 
					{
						ifgone								=	getOFF(topHalf1, topHalf2, zwidth, zeroMappedToY,
							0, fillColor, outlineColor, scene);
					} 
					else if (col == columnCount - pad - 1) 
					{
						ifgone								=	getOFF(topHalf1, topHalf2, zwidth, zeroMappedToY, 
							2, fillColor, outlineColor, scene);
					} 
					else 
					{
						ifgone								=	getOFF(topHalf1, topHalf2, zwidth, zeroMappedToY, 
							1, fillColor, outlineColor, scene);
					}

					ifgone.column = col;
					ifgone.row = row;
					ifgone.Value = tempValue;
					ifgone.hitMe = true;
					scene.Add(ifgone);
				}
			}
        
		}

		private FennebexOff getOFF(Vector3D v1, Vector3D v2, 
			float zwidth, float zeroY, int type, Color fillColor, 
			Color outlineColor, SceneGraph scene) 
		{
			FennebexOff ifgone = new FennebexOff();
			ifgone.vert = new float[] {
                        v1.x,             v1.y,             v1.z,
                        v2.x,             v2.y,             v2.z,
                        v1.x,             v1.y,             v1.z + zwidth,
                        v2.x,             v2.y,             v2.z + zwidth,
                        v1.x,             zeroY,             v1.z,
                        v2.x,             zeroY,             v2.z,
                        v1.x,             zeroY,             v1.z + zwidth,
                        v2.x,             zeroY,             v2.z + zwidth,
                        0.0f,  zeroY,  v1.z,
                        0.0f,  zeroY,  v2.z + zwidth
            };
			ifgone.nverts = ifgone.vert.Length / 3;
			// When the segment crosses the baseline, vertices 8 and 9 are moved to the x where the
			// line meets zeroY. The type is then shifted by 3 to the face lists that use the split
			// flaps.
			if ((v1.y > zeroY) && (v2.y < zeroY) || ((v1.y < zeroY) && (v2.y > zeroY))) 
			{
				ifgone.vert[8 * 3] = ifgone.vert[9 * 3] = (zeroY-v1.y) * (v2.x-v1.x) / (
					v2.y - v1.y) + v1.x;
				type += 3;
			}

			// This array is needed to reverse the direction of certain 		              
			//faces. Depending on their position and the cutoff to y-axis values,
			// face vertices have to be taken in a different order

			int [][] fakes = { 
								 new int[] { 0, 2, 3, 1 }      ,      // front
								 new int[] { 4, 5, 7, 6 }      ,      //  back
								 new int[] { 0, 1, 5, 4 }      ,		  // bottom
								 new int[] { 2, 6, 7, 3 }      , 	  // 	   top
								 new int[] { 0, 4, 6, 2 }       ,		//       left side
								 new int[] { 1, 3, 7, 5 }        ,	   //        right side
								 new int[] { 0, 2, 9, 8 }         ,	    //       top left flap		
								 new int[] { 8, 1, 3, 9 }         ,	    //       top right flap
								 new int[] { 4, 8, 9, 6 }         ,	    //       bottom left flap
								 new int[] { 8, 9, 7, 5 }         ,	    //       bottom right flap
								 new int[] { 0, 8, 4 }            ,
								 new int[] { 8, 5, 1 }             ,
								 new int[] { 2, 6, 9 }             ,
								 new int[] { 9, 3, 7 }
							 };
            
			int [][] faces = new int[][] {
											 new int[] { 0, 1, 2, 3, 4 },
											 new int[] { 0, 1, 2, 3 },
											 new int[] { 0, 1, 2, 3, 5 },
											 new int[] { 6, 7, 8, 9, 10, 11, 12, 13, 4 },
											 new int[] { 6, 7, 8, 9, 10, 11, 12, 13, 5 },
											 new int[] { 6, 7, 8, 9,10, 11, 12, 13, 5 }
										 };            
            
			// With one column there is a single segment, col 0, so only its left cap is added.
			ifgone.nfaces = faces[type].Length;
            ifgone.face = new Face[ifgone.nfaces];
            for (int j = 0; j < ifgone.nfaces; j++) 
			{
                int k  = faces[type] [j];

				// Below the zero line the order of the face vertices is reversed,
				// or colors and lighting will go wrong.
				if (k <= 5 && v1.y < zeroY && v2.y < zeroY) 
				{                    
					// This reverses the shared fakes arrays in place. Each call builds a new
					// array, so no reversal carries over into the next polygon.
					Array.Reverse(fakes[k]);
				}

				if (k > 5 && v1.y < zeroY && v2.y > zeroY) 
				{
					Array.Reverse(fakes[k]);
				}
				ifgone.face[j] = new Face(fakes[k], fillColor, outlineColor);
            }
			return ifgone;
		}
	}
}
