/*
 * Builds and holds polygon meshes for 3D drawing, plus a few small scene items. FennebexOff stores
 * vertices as a flat float array of three values per vertex, and faces as lists of indices into
 * that array, with nverts and nfaces giving the counts. A mesh comes either from ReadFromFile,
 * which parses OFF-style text and then computes the bounding box, or from static builders. The
 * builders fill a unit cube or a quad, and the cube builders then scale and move it with a
 * Matrix3D through SetTransform. Box3D builds the cube in its constructor, DataPoint3D hit-tests a
 * point against one position, and Epoch wraps a type tag with an optional payload.
 */
using System;
using System.Drawing;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// This class is an object for .off format polygon files.  This is an
	/// unlimited polygon format that is widely used as a standard for modeling
	/// 3d objects.
	/// </summary>
	public class FennebexOff : PrimitiveShape
	{
		/// <summary>
		/// Each face lists vertex indices, so vertex k occupies vert[3k], vert[3k+1] and
		/// vert[3k+2].
		/// </summary>
		public  Face[] face;
		public  float[] vert;

		/// <summary>
		/// Filled in by FindBoundingBox; until then all six values are 0.
		/// </summary>
		public float xmin = 0.0f;
		public float xmax = 0.0f;
		public float ymin = 0.0f;
		public float ymax = 0.0f;
		public float zmin = 0.0f;
		public float zmax = 0.0f;

		/// <summary>
		/// ReadFromFile sizes vert and face from nverts and nfaces as soon as it reads the counts
		/// line.
		/// </summary>
		public int nverts = 0;
		public int nfaces = 0;
		public int nedges = 0;

		public Vector3D this[int index]
		{
			get 
			{
				// An index outside 0 to nverts-1 gives null instead of throwing; index 2 reads
				// vert[6], vert[7] and vert[8].
				if(index >= nverts || index < 0)
					return null;

				return new Vector3D( vert[index*3], vert[index*3 + 1], vert[index*3 + 2]);
			}
		}

		#region CODE TO FIX ISSUES

		public void SetTransform( Matrix3D transform )
		{
			// Only the first nverts vertices are passed to the matrix, so nverts must be set
			// before this call, as every builder here does.
			transform.Transform( vert,nverts  );
		}

		#endregion

		public bool xlated = false;
		/// <summary>
		/// Edge colour given to each face that ReadFromFile creates, so it must be set before
		/// reading.
		/// </summary>
		public Color edgeColor = Color.Black;


		public FennebexOff()
		{
			nverts = 0;
			nedges = 0;
			nfaces = 0;
			vert = null;
		}

		// The bounding box for this polygon mesh will be useful someday,
		// so get it set here when input is read.
		public void FindBoundingBox()
		{
			// With no vertices, the six bounds keep their previous values.
			if (nverts <= 0)
				return;

			float[] vertexCoordinates = vert;

			float xmin = vertexCoordinates[0];
			float xmax = xmin;
			float ymin = vertexCoordinates[1];
			float ymax = ymin;
			float zmin = vertexCoordinates[2];
			float zmax = zmin;
			// Vertex 0 seeds the bounds, so the loop walks the rest from the last vertex down to
			// index 1. With nverts 3, k takes 6 and then 3, and the loop stops at 0.
			for (int k = nverts * 3; (k -= 3) > 0; ) 
			{
				float vx = vertexCoordinates[k];
				// The else is sound because min and max start equal, so a value below the min
				// cannot also be above the max.
				if (vx < xmin)
					xmin = vx;
				else if (vx > xmax)
					xmax = vx;

				float vy = vertexCoordinates[k + 1];
				if (vy < ymin)
					ymin = vy;
				else if (vy > ymax)
					ymax = vy;

				float vz = vertexCoordinates[k + 2];
				if (vz < zmin)
					zmin = vz;
				else if (vz > zmax)
					zmax = vz;

			}
			this.xmax = xmax;
			this.xmin = xmin;
			this.ymax = ymax;
			this.ymin = ymin;
			this.zmax = zmax;
			this.zmin = zmin;
		}


		public void ReadFromFile(string filename)
		{
			System.IO.StreamReader sr = System.IO.File.OpenText(filename);

			int state = 0;
			string line;

			int nVertsParsed = 0;
			int nFacesParsed = 0;
			// Reading stops at end of file or once state 4 is reached, so lines after the last
			// face are never read.
			while((line = sr.ReadLine()) != null && (state < 4))
			{
				// Only a '#' in the first column marks a comment, because this test runs before
				// the line is trimmed.
				if(line.Length <= 0 || line[0] == '#')
				{
					continue;
				}

				line = line.Trim();
				// Tabs and commas become spaces so that a single-space Split works on every line.
				line = line.Replace( "\t", " " );
				line = line.Replace( ",", " " );
				string line2 = "";
				bool done = true;

				// Repeats until no double space is left, so runs of any length collapse to one
				// space; done stays true while the last pass still changed the line.
				while (done)
				{
					line2 = line.Replace( "  ", " " );
					done = !line2.Equals( line );
					line = line2;
				}

				if (line.Length <= 0)
				{
					continue;
				}

				// State definitions
				// 0 : no header
				// 1 : has header
				// 2 : has come into vertex list
				// 3 : has come into face list
				// 4 : has read all values
				if (line.IndexOf("OFF") > -1 && state == 0)
				{
					// The first line containing OFF opens the header. Any other line seen in state
					// 0 falls through every branch below and is skipped.
					state = 1;
				}
				else
				{
					if (state == 1)
					{
						string[] sdata = line.Split(new char[]{' '});

						nverts = 0;
						nfaces = 0;
						nedges = 0;

						// The counts line holds vertices, faces and edges in that order, and a
						// line with fewer than three numbers throws.
						nverts = Int32.Parse( sdata[0].Trim());
						nfaces = Int32.Parse( sdata[1].Trim());
						nedges = Int32.Parse( sdata[2].Trim());

						vert = new float[nverts*3];
						face = new Face[nfaces];

						state = 2;
					}
					else if (state == 2 && line != null)
					{
						string[] sdata = line.Split(new char[]{' '});

						// Invariant culture makes '.' the decimal separator whatever the current
						// culture is.
						vert[3 * nVertsParsed + 0] = float.Parse( sdata[0].Trim(), System.Globalization.CultureInfo.InvariantCulture);
						vert[3 * nVertsParsed + 1] = float.Parse( sdata[1].Trim(), System.Globalization.CultureInfo.InvariantCulture);
						vert[3 * nVertsParsed + 2] = float.Parse( sdata[2].Trim(), System.Globalization.CultureInfo.InvariantCulture);

						nVertsParsed++;

						// After the last vertex the state moves on, and continue keeps this same
						// line from being read as a face.
						if (nVertsParsed > nverts - 1)
						{
							state = 3; // vertex list has been parsed.
							continue;
						}
					}

					if (state == 3 && line != null)
					{
						string[] sdata = line.Split(new char[]{' ', ','});


						// A face line is the index count, followed by that many vertex indices,
						// then up to four optional colour values.
						int npoints = Int32.Parse(sdata[0].Trim());
						int[] pointIndex = new int[npoints];
						for (int k = 0; k < npoints; k++)
						{
							pointIndex[k]  = Int32.Parse( sdata[k+1].Trim());

						}

						byte rv = 0;
						byte gv = 128;
						byte bv = 192;
						byte alpha=255;

						float col;
						// A colour value of 1.0 or less is read as a fraction and scaled to 0–255,
						// a larger value is taken as it stands, and a missing one becomes 255.
						// Example: '3 0 1 2 0.5' gives red 127 (127.5 truncated) and green, blue
						// and alpha 255.
						if (sdata.Length > npoints + 1 )
						{
							col = float.Parse(sdata[npoints + 1].Trim(), System.Globalization.CultureInfo.InvariantCulture);
							if (col <= 1.0f)
								col*= 255;
							rv =  (byte)col;
						}
						else
							rv = 255;

						if (sdata.Length > npoints + 2 )
						{
							col = float.Parse(sdata[npoints + 2].Trim(), System.Globalization.CultureInfo.InvariantCulture);
							if (col <= 1.0f)
								col*= 255;
							gv =  (byte)col;
						}
						else
							gv = 255;

						if (sdata.Length > npoints + 3 )
						{
							col = float.Parse(sdata[npoints + 3].Trim(), System.Globalization.CultureInfo.InvariantCulture);
							if (col <= 1.0f)
								col*= 255;
							bv =  (byte)col;
						}
						else
							bv = 255;

						
						if (sdata.Length > npoints + 4 )
						{
							col = float.Parse(sdata[npoints + 4].Trim(), System.Globalization.CultureInfo.InvariantCulture);
							if (col <= 1.0f)
								col*= 255;
							alpha =  (byte)col;
						}
						else
							alpha = 255;

						face[nFacesParsed] = new Face(pointIndex, Color.FromArgb(alpha, rv, gv, bv),edgeColor);
						nFacesParsed++;

						// Once nfaces faces are stored, state 4 ends the read loop.
						if (nFacesParsed > nfaces - 1)
						{
							state = 4; // all values have been read.
						}
					}
				}

			}
			sr.Close();
			// The bounding box is computed once all vertices are stored.
			FindBoundingBox();
		}

        /// <summary>
        /// Unit cube with six quad faces, one per side, all sharing the given fill and edge
        /// colours.
        /// </summary>
        public static FennebexOff Box_original_moved_to_Box3D_primitive(Vector3D p1, Vector3D p2, Color color, Color edgeColor)
		{
			// 1,0,0  0,0,0  0,1,0  1,1,0  1,0,1  0,0,1   0,1,1   1,1,1
			FennebexOff fennebexObject = new FennebexOff();
			fennebexObject.nverts = 8;
			fennebexObject.nfaces = 6;
			fennebexObject.nedges = 12;
			 // Vertex i is the unit corner whose x, y and z are the bits of 7 - i from high to
			 // low, so vertex 0 is (1,1,1) and vertex 7 is (0,0,0).
			 fennebexObject.vert =new float[] {1,1,1, 1,1,0, 1,0,1, 1,0,0, 0,1,1, 0,1,0, 0,0,1, 0,0,0};

			fennebexObject.face = new Face[]
				{
					//outside 
					new Face( new int[]{0,2,3,1}, color, edgeColor),
					new Face( new int[]{4,5,7,6}, color, edgeColor),
					new Face( new int[]{0,4,6,2}, color, edgeColor),
					new Face( new int[]{1,3,7,5}, color, edgeColor),
					new Face( new int[]{0,1,5,4}, color, edgeColor),
                    new Face( new int[]{2,6,7,3}, color, edgeColor)
				};

			Matrix3D scaleMatrix = new Matrix3D();
			// The sizes are absolute differences, so the box has the same size whichever corner is
			// larger. For example, p1=(2,3,4) and p2=(5,1,4) give scale factors 3, 2 and 0, which
			// is a flat box. The translation then moves it by p1.
			scaleMatrix.Scale( Math.Abs(p2.x - p1.x), Math.Abs(p2.y - p1.y), Math.Abs(p2.z - p1.z));
			scaleMatrix.Translate( p1.x, p1.y, p1.z);
			fennebexObject.SetTransform( scaleMatrix );

			return fennebexObject;
		}


		/// <summary>
		/// The same cube as a mesh of 12 triangles, two per side, with nedges set to 0.
		/// </summary>
		public static FennebexOff Box1(Vector3D p1, Vector3D p2, Color color, Color edgeColor)
		{
			// 1,0,0  0,0,0  0,1,0  1,1,0  1,0,1  0,0,1   0,1,1   1,1,1
			FennebexOff fennebexObject = new FennebexOff();
			fennebexObject.nverts = 8;
			fennebexObject.nfaces = 12;
			fennebexObject.nedges = 0;
			 fennebexObject.vert =new float[] {1,1,1, 1,1,0, 1,0,1, 1,0,0, 0,1,1, 0,1,0, 0,0,1, 0,0,0};

			fennebexObject.face = new Face[]
				{
					//outside 
					new Face( new int[]{0,2,3}, color, edgeColor),
					new Face( new int[]{3,1,0}, color, edgeColor),
					new Face( new int[]{4,5,7}, color, edgeColor),
					new Face( new int[]{7,6,4}, color, edgeColor),
					new Face( new int[]{0,4,6}, color, edgeColor),
                    new Face( new int[]{6,2,0}, color, edgeColor),
					new Face( new int[]{1,3,7}, color, edgeColor),
					new Face( new int[]{7,5,1}, color, edgeColor),
					new Face( new int[]{0,1,5}, color, edgeColor),
					new Face( new int[]{5,4,0}, color, edgeColor),
					new Face( new int[]{2,6,7}, color, edgeColor),
					new Face( new int[]{7,3,2}, color, edgeColor) 				
                    
				};

			Matrix3D scaleMatrix = new Matrix3D();
			scaleMatrix.Scale( Math.Abs(p2.x - p1.x), Math.Abs(p2.y - p1.y), Math.Abs(p2.z - p1.z));
			scaleMatrix.Translate( p1.x, p1.y, p1.z);
			fennebexObject.SetTransform( scaleMatrix );

			return fennebexObject;
		}


		/// <summary>
		/// The same cube with seven faces: the side through vertices 0, 4, 6 and 2 is split into
		/// two triangles, and the other five sides stay quads.
		/// </summary>
		public static FennebexOff Box2(Vector3D p1, Vector3D p2, Color color, Color edgeColor)
		{
			// 1,0,0  0,0,0  0,1,0  1,1,0  1,0,1  0,0,1   0,1,1   1,1,1
			FennebexOff fennebexObject = new FennebexOff();
			fennebexObject.nverts = 8;
			fennebexObject.nfaces = 7;

			 fennebexObject.vert =new float[] {1,1,1, 1,1,0, 1,0,1, 1,0,0, 0,1,1, 0,1,0, 0,0,1, 0,0,0};

			fennebexObject.face = new Face[]
				{
					//outside 
					new Face( new int[]{0,2,3,1}, color, edgeColor),
					new Face( new int[]{4,5,7,6}, color, edgeColor),
					new Face( new int[]{0,4,6}, color, edgeColor),
                    new Face( new int[]{6,2,0}, color, edgeColor),
					new Face( new int[]{1,3,7,5}, color, edgeColor),
					new Face( new int[]{0,1,5,4}, color, edgeColor),
					new Face( new int[]{6,7,3,2}, color, edgeColor)                    
                    
				};

			Matrix3D scaleMatrix = new Matrix3D();
			scaleMatrix.Scale( Math.Abs(p2.x - p1.x), Math.Abs(p2.y - p1.y), Math.Abs(p2.z - p1.z));
			scaleMatrix.Translate( p1.x, p1.y, p1.z);
			fennebexObject.SetTransform( scaleMatrix );

			return fennebexObject;
		}


		/// <summary>
		/// One quad through the four points in the given order, built with the one-colour Face
		/// constructor and with no transform applied.
		/// </summary>
		public static FennebexOff Rectangle1(Vector3D p1, Vector3D p2, Vector3D p3, Vector3D p4, Color color)
		{
			FennebexOff fennebexObject = new FennebexOff();
			fennebexObject.nverts = 4;
			fennebexObject.nfaces = 1;
			fennebexObject.nedges = 4;
			fennebexObject.vert = new float[12]{
											 p1.x, p1.y, p1.z,      // 0
											 p2.x, p2.y, p2.z,      //1
											 p3.x, p3.y, p3.z,      //2
											 p4.x, p4.y, p4.z};   //3
		
			fennebexObject.face = new Face[]
				{
					//outside 
					new Face( new int[]{0,1,2,3}, color),
				};		


			return fennebexObject;
		}


		/// <summary>
		/// Builds the same single quad as Rectangle1.
		/// </summary>
		public static FennebexOff Rectangle(Vector3D p1, Vector3D p2, Vector3D p3, Vector3D p4, Color color)
		{
			FennebexOff fennebexObject = new FennebexOff();
			fennebexObject.nverts = 4;
			fennebexObject.nfaces = 1;
			fennebexObject.nedges = 4;
			fennebexObject.vert = new float[12]{
											 p1.x, p1.y, p1.z,      // 0
											 p2.x, p2.y, p2.z,      //1
											 p3.x, p3.y, p3.z,      //2
											 p4.x, p4.y, p4.z};   //3
		
			fennebexObject.face = new Face[]
				{
					//outside 
					new Face( new int[]{0,1,2,3}, color),
				};		

			return fennebexObject;
		}
	}

	/// <summary>
	/// Cube mesh built from two corners at construction time; changing p1 or p2 afterwards does not
	/// rebuild it.
	/// </summary>
	public class Box3D : FennebexOff
	{
		public Vector3D p1;
		public Vector3D p2;

		public bool gravityBox = false;

		public Box3D(Vector3D p1, Vector3D p2, Color fillColor, Color drawColor)
		{
			this.p1 = p1;
			this.p2 = p2;
			this.fillColor = fillColor;
			this.drawColor = drawColor;
			MakeIt();
		}

		/// <summary>
		/// Uses the fill colour as the draw colour as well.
		/// </summary>
		public Box3D( Vector3D p1, Vector3D p2, Color fillColor)
		{
			this.p1 = p1;
			this.p2 = p2;
			this.fillColor = fillColor;
			this.drawColor = fillColor;
			MakeIt();
		}

		private void MakeIt()
		{			
			nverts = 8;
			nfaces = 6;
			nedges = 12;

			vert = new float[]{1,1,1, 1,1,0, 1,0,1, 1,0,0, 0,1,1, 0,1,0, 0,0,1, 0,0,0};
			
			face = new Face[]
					{
						//outside 
						new Face( new int[]{0,2,3,1}, drawColor, fillColor),
						new Face( new int[]{4,5,7,6}, drawColor, fillColor),
						new Face( new int[]{0,4,6,2}, drawColor, fillColor),
						new Face( new int[]{1,3,7,5}, drawColor, fillColor),
						new Face( new int[]{0,1,5,4}, drawColor, fillColor),
                        new Face( new int[]{2,6,7,3}, drawColor, fillColor)
					};
			// make the scale values always positive
			Matrix3D scaleMatrix = new Matrix3D();			
			// As in the static builders, the absolute differences set the size and p1 sets the
			// translation.
			scaleMatrix.Scale(Math.Abs(p2.x - p1.x), Math.Abs(p2.y - p1.y), Math.Abs(p2.z - p1.z));
			scaleMatrix.Translate( p1.x, p1.y, p1.z);
			SetTransform( scaleMatrix );
		}
	}



	/// <summary>
	/// A single 3D position that is hit-tested and highlighted using only its x and y.
	/// </summary>
	public class DataPoint3D : Primitive
	{		
		public Vector3D point;
		public int hitTestRadius = 4;

		public DataPoint3D()
		{
			point = new Vector3D(0, 0, 0);
		}

		public DataPoint3D( Vector3D p)
		{
			this.point = p;
		}

		public DataPoint3D( float x, float y, float z)
		{
			this.point = new Vector3D(x,y,z);
		}

		public bool HitTest(Vector3D point)
		{
			// Hits only when hitMe is set and the point falls in a square of side 2×hitTestRadius
			// around the position. With radius 4 at (10,10), the square spans 6 to 14, and a point
			// with x of exactly 6 misses because InsideRectangle excludes the left edge.
			return hitMe && InsideRectangle(new Rectangle((int)this.point.x - hitTestRadius , (int)this.point.y - hitTestRadius, 
				hitTestRadius + hitTestRadius, hitTestRadius + hitTestRadius ) ,new Point((int)point.x, (int)point.y));
		}

		public override void Highlight( SceneGraph scene, Color outlineColor, Color fillColor)
		{
			// The highlight is an unfilled ellipse of size 10 with an outline of thickness 3 in
			// outlineColor, centred on the truncated x and y.
			Ellipse ellipse = new Ellipse( new Point((int)point.x, (int)point.y), 10);
			ellipse.fillColor = Color.Transparent;
			ellipse.drawColor = outlineColor;
			ellipse.drawThickness = 3;
			scene.Add( ellipse ); 
		}
	}


	/// <summary>
	/// A tag item carrying an EpochType. For DeviceInit its payload is the device rectangle; the
	/// other factories leave Payload null.
	/// </summary>
	public class Epoch : Primitive
	{		
		public EpochType type;
		public object Payload;

		public Epoch()
		{
			type = EpochType.None;
			Payload = null;
		}

		public static Epoch DeviceInit(Rectangle rect)
		{
			Epoch epoch = new Epoch();
			epoch.type = EpochType.DeviceInit;
			epoch.Payload = rect;
			return epoch;
		}

		public static Epoch ObjectWiseDrawing()
		{
			Epoch epoch = new Epoch();
			epoch.type = EpochType.ObjectWise;
			return epoch;
		}

		public static Epoch FaceWiseDrawing()
		{
			Epoch epoch = new Epoch();
			epoch.type = EpochType.FaceWise;
			return epoch;
		}

		public static Epoch GetTypeOf(EpochType type)
		{
			Epoch epoch = new Epoch();
			epoch.type = type;
			return epoch;
		}
	}
}
