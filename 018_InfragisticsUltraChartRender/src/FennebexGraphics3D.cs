using System;
using System.IO;
using System.Collections;
using Primitives = Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.UltraChart.Render
{
	/// <summary>
	/// Represents a 3D virtual machine with operations for
	/// drawing 3D images.  This object is used to store the 
	/// Instruction Set and the Dictionary data needed to
	/// draw 3D objects.
	/// </summary>
	public class FennebexGraphics3D
	{
		/// <summary>
		/// The stored Program that will be executed when drawing to a device.
		/// </summary>
		public ArrayList Program
		{ get { return program; } }

		/// <summary>
		/// Contains a list of objects used by the Program.
		/// </summary>
		public ArrayList Dictionary
		{ get { return dictionary; } }

		/// <summary>
		/// Contains objects corresponding to a segment in the Program instructions.
		/// </summary>
		public ArrayList Segments
		{ get { return segments; } }
		
		/// <summary>
		/// Gets or sets the number of instructions that comprise the current Program.  This
		/// is used by the device for determining its progress during downloads.
		/// </summary>
		public int TotalInstructions
		{ get { return MTotalInstructions; } set { MTotalInstructions = value; } }

		/// <summary>Initializes the assets of this device.</summary>
		public void Init()
		{
			// Clearing all three lists together keeps instruction indices, dictionary indices and
			// segment entries consistent; a partial clear would leave stale indices pointing into
			// the new program.
			program.Clear();
			dictionary.Clear();
			segments.Clear();
			TotalInstructions = 0;
		}

		/// <summary>
		/// Draws a 3D line.
		/// </summary>
		/// <param name="line3DPrimitive">The 3D line</param>
		public void DrawLine3D(Primitives.Line3D line3DPrimitive)
		{
			// Each instruction is an opcode followed by its operands in a fixed order, so the
			// device must read the same number of values back; adding or reordering operands here
			// breaks every later instruction.
			program.Add(InstructionSet.DeviceLine);
			program.Add(line3DPrimitive.p1.x);
			program.Add(line3DPrimitive.p1.y);
			program.Add(line3DPrimitive.p1.z);
			program.Add(line3DPrimitive.p2.x);
			program.Add(line3DPrimitive.p2.y);
			program.Add(line3DPrimitive.p2.z);
			++TotalInstructions;

			// The dictionary index is written before the object is added, so it equals the
			// position the object lands at.
			program.Add(dictionary.Count);
			dictionary.Add(line3DPrimitive);
		}

		/// <summary>
		/// Draws wireframe 3D sphere in the current virtual device.  Nothing
		/// is painted to the real device until the
		/// Download method is called.
		/// </summary>
		/// <param name="x">x-coordinate</param>
		/// <param name="y">y-coordinate</param>
		/// <param name="z">z-coordinate</param>
		/// <param name="r">Radius</param>
		public void DrawSphere3D(float x, float y, float z, float r)
		{
			program.Add(InstructionSet.DeviceSphere);
			program.Add(x); program.Add(y); program.Add(z); program.Add(r);
			++TotalInstructions;
		}

		/// <summary>
		/// Fills a 3D sphere in the current virtual device.  Nothing
		/// is painted to the real device until the
		/// Download method is called.
		/// </summary>
		/// <param name="x">x-coordinate</param>
		/// <param name="y">y-coordinate</param>
		/// <param name="z">z-coordinate</param>
		/// <param name="r">Radius</param>
		/// <param name="c">Fill color</param>
		public void FillSphere3D(float x, float y, float z, float r, System.Drawing.Color c)
		{
			program.Add(InstructionSet.FillSphere);
			program.Add(x); program.Add(y); program.Add(z);
			++TotalInstructions;

			program.Add(r);
			// BinarySearch with this comparator only returns 0 on an exact color match and 1
			// otherwise, so the search result depends on the list order and a match may be missed;
			// a negative result adds the color as a new entry.
			int colorIndex = dictionary.BinarySearch(c, compColor);
			if (colorIndex < 0)
			{
				program.Add(dictionary.Count);
				dictionary.Add(c);
			}
			else
				program.Add(colorIndex);
		}

		/// <summary>
		/// Fills a 3D sphere in the current virtual device.  Nothing
		/// is painted to the real device until the
		/// Download method is called.
		/// </summary>
		/// <param name="sphere">The 3D sphere</param>
		public void FillSphere3D(Primitives.Sphere sphere)
		{
			program.Add(InstructionSet.FillSphere);
			program.Add(sphere.pos.x);program.Add(sphere.pos.y);program.Add(sphere.pos.z);
			++TotalInstructions;

			program.Add(sphere.radius);
			int colorIndex = dictionary.BinarySearch(sphere.drawColor, compColor);
			if (colorIndex < 0)
			{
				program.Add(dictionary.Count);
				// This branch stores the sphere itself rather than its color, so the dictionary
				// entry is a Sphere while the found-index branch points at a Color.
				dictionary.Add(sphere);
			}
			else
				program.Add(colorIndex);
		}

		/// <summary>
		/// Draws a 3D string in the current virtual device.  Nothing
		/// is painted to the real device until the
		/// Download method is called.
		/// </summary>
		/// <param name="x">x-coordinate</param>
		/// <param name="y">y-coordinate</param>
		/// <param name="z">z-coordinate</param>
		/// <param name="label">The string to draw</param>		
		public void DrawString3D(float x, float y, float z, string label)
		{
			program.Add(InstructionSet.DeviceLabel);
			program.Add(x); program.Add(y); program.Add(z);
			program.Add(dictionary.Count);
			dictionary.Add(label);
			++TotalInstructions;
		}

		/// <summary>
		/// Draws a 3D text in the device.  The object must be
		/// delivered to the real device by the Download
		/// method.
		/// </summary>
		/// <param name="text">The text</param>
		public void DrawString3D(Primitives.Text3D text)
		{
			program.Add(InstructionSet.DeviceLabel);
			program.Add(text.pos.x);
			program.Add(text.pos.y);
			program.Add(text.pos.z);
			program.Add(dictionary.Count);
			dictionary.Add(text);
			++TotalInstructions;
		}

		/// <summary>
		/// Draws a 3D pie wedge in the device.  The object must be
		/// delivered to the real device by the Download
		/// method.
		/// </summary>
		/// <param name="pie">The pie</param>
		public void DrawWedge3D(Primitives.Wedge3D pie)
		{
			Segment seg = new Segment();

			// How much we increment in our partitioning rotate loop
			float      increment = 7;
			int [][]   index     = new int[2][];   // set of index

			// overall size difference from start to end
			float angleSpan = pie.EndAngle - pie.StartAngle;
			// One part per 7-degree step plus three extra slots for the centre and the two edge
			// vertices; for a 90-degree span that is 12 + 3 = 15 vertices per face.
			int totalparts = (int) (angleSpan/increment) + 3; 

			// Start by storing some vertices
			int i;
			float j;
			// Holds the vertex instruction indices for both faces, top then bottom, which later
			// become the segment's points.
			int [] points    = new int[totalparts*2];
			int pIndex  = 0;
			int [] faceIndex = new int[2 + totalparts];

			// Pass 0 builds the face at the centre and pass 1 builds the face offset by
			// WedgeThickness along the orientation axis.
			for ( i = 0; i < 2; i++ )  // make the top and bottom faces
			{
				int vertexCount;

				vertexCount = 0;
				index[i]    = new int[totalparts];
        
				// The centre vertex comes first so each face is a fan starting at the hub; an
				// orientation outside 0 to 2 adds no centre and shifts every later vertex.
				switch (pie.Orientation)
				{
					case 0: // X Orientation
						points[pIndex++] = index[i][vertexCount++] =
							AddVector3D ( new Primitives.Vector3D( ( pie.Center.x + i*pie.WedgeThickness ),
							pie.Center.y, pie.Center.z) ); break;
					case 1: // Y Orientation
						points[pIndex++] = index[i][vertexCount++] =
							AddVector3D ( new Primitives.Vector3D( pie.Center.x,
							( pie.Center.y + i*pie.WedgeThickness ), pie.Center.z) ); break;
					case 2: // Z Orientation
						points[pIndex++] = index[i][vertexCount++] =
							AddVector3D ( new Primitives.Vector3D( pie.Center.x, pie.Center.y,
							( pie.Center.z + i*pie.WedgeThickness ) ) ); break;

				}
				points[pIndex++] = index[i][vertexCount++] = AddVector3D(getPartitionVector(pie, i, pie.StartAngle));

				// The step loop is skipped when the span is no larger than one increment, leaving
				// only the start and end edge vertices.
				for (j = pie.StartAngle + increment; ((increment < angleSpan) &
					(j <= pie.EndAngle)); j += increment)
					points[pIndex++] = index[i][vertexCount++] = AddVector3D(getPartitionVector(pie, i, j));
				
				// The end angle is always added explicitly so the edge lands exactly on EndAngle
				// even when the span is not a multiple of the increment.
				points[pIndex++] = index[i][vertexCount++] = AddVector3D(getPartitionVector(pie, i, pie.EndAngle));

				if ( i == 0 )
				{
					// The first face's vertex order is reversed so its winding faces the opposite
					// way from the other face, which matters when face culling is on.
					int [] faIndex   = new int[ index[i].Length ];
					Array.Copy(index[i], faIndex, index[i].Length);
					Array.Reverse(faIndex);
					faceIndex[i] = AddFace3D ( new Primitives.Face ( faIndex,
						pie.fillColor, pie.drawColor ) );
				}
				else 
				faceIndex[i] = AddFace3D ( new Primitives.Face ( index[i],
					pie.fillColor, pie.drawColor ) );
			}

			// 4, 2-D faces 
			for ( i = 0; i < totalparts; i++ )
			{
				// Each side quad joins vertex i and i+1 on both faces, wrapping back to 0 at the
				// end, in an order that keeps its winding outward.
				int [] cVSet = new int[ 4 ];

				cVSet[3] = index[0][i];
				cVSet[2] = index[1][i];
				cVSet[1] = index[1][(i+1)%totalparts];
				cVSet[0] = index[0][(i+1)%totalparts];

				// The first and last quads are the flat cut sides running from the centre, so they
				// get InnerColor; the rest form the curved rim.
				if (i == 0 || i == totalparts-1)
					faceIndex[2+i] = AddFace3D ( new Primitives.Face ( cVSet,
						pie.InnerColor ) );
				else
					faceIndex[2+i] = AddFace3D ( new Primitives.Face ( cVSet,
						pie.fillColor ) );
			}

			// The face indices are passed as one array operand, and the wedge object follows as
			// the dictionary entry for this shape.
			program.Add(InstructionSet.DrawOff);
			program.Add(faceIndex.Length);
			program.Add(faceIndex);
			++TotalInstructions;

			program.Add(dictionary.Count);

			// The segment records the dictionary slot the wedge is about to occupy, so it must be
			// set before the Add.
			seg.DictEntry = dictionary.Count;
			seg.Points    = points; 
			segments.Add(seg);

			dictionary.Add(pie);
		}

		// This procedure takes a point on the circumference of the circle
		// and takes movement from the center of the pie into the partioning
		// vector equation, according to orientation.
		private Primitives.Vector3D getPartitionVector(Primitives.Wedge3D pie,
			int j, float currentAngle)
		{
			// Angles are in degrees and converted to radians; the offset j times WedgeThickness
			// moves the point onto the second face.
			Primitives.Vector3D ret   = new Primitives.Vector3D();
			switch (pie.Orientation)
			{
				case 0: // x orientation
					ret.x = pie.Center.x + j*pie.WedgeThickness;
					// For orientation 0 with radius 10 at 90 degrees, the point is the centre plus
					// 10 on y and 0 on z.
					ret.y = pie.Center.y + (float)(pie.Radius*
						Math.Sin(Math.PI*currentAngle/180));
					ret.z = pie.Center.z + (float)(pie.Radius*
						Math.Cos(Math.PI*currentAngle/180));
					break;
				case 1: // y orientation
					ret.x = pie.Center.x + (float)(pie.Radius*
						Math.Cos( Math.PI*currentAngle/180));
					ret.y = (pie.Center.y + j*pie.WedgeThickness);
					ret.z = pie.Center.z + (float)(pie.Radius*
						Math.Sin(Math.PI*currentAngle/180));
					break;
				case 2: // z orientation
					ret.x = pie.Center.x + (float)(pie.Radius*
						Math.Sin(Math.PI*currentAngle/180));
					ret.y = pie.Center.y + (float)(pie.Radius*
						Math.Cos(Math.PI*currentAngle/180));
					ret.z = pie.Center.z + j*pie.WedgeThickness;
					break;
			}
			return ret;
		}

		// Holds the Pgm FennebexOff instructions, indexed as an OFF File
		private ArrayList program   =   new ArrayList();
		// Dictionary contains Primitives & Colors
		private ArrayList dictionary = new ArrayList();
		/// <summary>
		/// Entries are either Segment objects or, for polylines, a boxed dictionary index, and may
		/// be null for shapes that are not hit-testable.
		/// </summary>
		private ArrayList segments   = new ArrayList();
		private int MTotalInstructions = 0;  // to update progress bar
		private ColorComparator compColor = new ColorComparator();
		private PolyLine3DComparator compPolyLine3D = new PolyLine3DComparator();
		private PointSet3DComparator compPointSet3D = new PointSet3DComparator();

		/// <summary>
		/// Draws an arbitrary 3D polygon in this virtual device.  Nothing
		/// is painted to the real device until the
		/// Download method is called.
		/// </summary>
		/// <param name="vertices">An array of Vector3D values, the vertices of the polygon.</param>
		public void DrawPolygon3D(Infragistics.UltraChart.Core.Primitives.Vector3D [] vertices)
		{
			// An empty vertex array writes nothing, so no opcode is left without operands.
			if ( vertices.Length > 0 )
			{
				program.Add(InstructionSet.DrawPolygon3D);

				program.Add(vertices.Length);
				for (int i = 0; i < vertices.Length; i++)
				{
					program.Add(vertices[i].x);
					program.Add(vertices[i].y);
					program.Add(vertices[i].z);
				}
				++TotalInstructions;
			}
		}

		/// <summary>
		/// Draws a 3D filled  polygon.  Nothing
		/// is painted to the real device until the
		/// Download method is called.
		/// </summary>
		/// <param name="vertices">An array of Vector3D, containing the polygon vertices.</param>
		/// <param name="c">Fill color</param>
		public void FillPolygon3D(Primitives.Vector3D[] vertices,  System.Drawing.Color c)
		{
			if ( vertices.Length > 0 )
			{
				program.Add(InstructionSet.FillPolygon3D);
				program.Add(vertices.Length);
				int i;
				for ( i = 0; i < vertices.Length; i++ )
				{
					program.Add(vertices[i].x);
					program.Add(vertices[i].y);
					program.Add(vertices[i].z);
				}
				// The color lookup follows the vertices, so the color index is the last operand of
				// the instruction.
				i = dictionary.BinarySearch(c, compColor);
				if (i < 0)
				{
					program.Add(dictionary.Count);
					dictionary.Add(c);
				}
				else
					program.Add(i);
				++TotalInstructions;
			}
		}

		/// <summary>Draws a 3D polyline.</summary>
		public void DrawPolyline3D(Primitives.Polyline3D polyLine)
		{
			if (polyLine.points.Length > 0)
			{
				program.Add(InstructionSet.DrawPolyline);
				program.Add(polyLine.points.Length);
				for (int i = 0; i < polyLine.points.Length; i++)
				{
					program.Add(polyLine.points[i].point.x);
					program.Add(polyLine.points[i].point.y);
					program.Add(polyLine.points[i].point.z);
				}
				++TotalInstructions;

				program.Add(dictionary.Count);
				// A polyline adds its dictionary index to the segments list instead of a Segment
				// object, so readers of Segments must handle both kinds.
				segments.Add(dictionary.Count);
				dictionary.Add(polyLine);
			}
		}

		/// <summary>Draws a 3D pointset.</summary>
		public void DrawPointSet3D(Primitives.PointSet3D pointset3d)
		{
			if ( pointset3d.points.Length > 0 )
			{
				program.Add(InstructionSet.DrawPointSet);
				program.Add(pointset3d.points.Length);
				for (int i = 0; i < pointset3d.points.Length; i++)
				{
					program.Add(pointset3d.points[i].point.x);
					program.Add(pointset3d.points[i].point.y);
					program.Add(pointset3d.points[i].point.z);
				}
				++TotalInstructions;

				program.Add(dictionary.Count);
				dictionary.Add(pointset3d);
			}
		}

		/// <summary>
		/// Draws a 3D object representing the gravity
		/// line used in Horizontal Bar graphs.  Nothing
		/// is painted to the real device until the
		/// Download method is called.
		/// </summary>
		public void DrawGravityBox(Primitives.Box3D box)
		{
			program.Add(InstructionSet.DrawGravityBox);
			program.Add(box.p1.x); program.Add(box.p1.y); program.Add(box.p1.z);
			program.Add(dictionary.Count);
			dictionary.Add(box);
			++TotalInstructions;
		}

		/// <summary>
		/// Draws a 3D Primitive stored in an FennebexOff
		/// object.  Segments in the program are stored
		/// for each face in the FennebexOff.  Nothing
		/// is painted to the real device until the
		/// Download method is called.
		/// </summary>
		/// <param name="fennebexOff">The FennebexOff</param>
		/// <param name="prim">The primitive stored in the dictionary</param>
		public void DrawOff(Primitives.FennebexOff fennebexOff, Primitives.PrimitiveShape prim)
		{
			// Start and End count instructions taken from TotalInstructions, not positions in the
			// program list.
			Segment  objectSegment = new Segment();
			// The start instruction for Segment information.
			objectSegment.Start    = TotalInstructions;
			// Used to make an array of instruction indices relative to a 3d figure
			ArrayList allSegments  = new ArrayList();

			/*
			 *  Draw the vertices, vertex[0]'s index is indexes[0]
			 */
			int[] indexes = new int[fennebexOff.nverts];
			for ( int j = 0; j < fennebexOff.nverts; j++ )
			{
				// Vertex indices in each face refer to the shape's own vertex list and are mapped
				// here to program positions of the added Vector3D instructions.
				indexes[j] = AddVector3D(fennebexOff[j]);
			}

			// Overall number of faces
			int[] offIndexes   = new int[ fennebexOff.face.Length ];

			for ( int offFace = 0; offFace < fennebexOff.face.Length; offFace++ )
			{
				// Vertices per face
				int[] faceIndex    = new int[ fennebexOff.face[offFace].index.Length ];
				for ( int faceVert = 0; faceVert < fennebexOff.face[offFace].index.Length; faceVert++ )
				{
					// A face index outside the shape's vertex range throws here.
					faceIndex[faceVert] = indexes[fennebexOff.face[offFace].index[faceVert]];
				}
				// Save allthe points
				allSegments.AddRange(faceIndex);

				offIndexes[offFace] = AddFace3D(new Primitives.Face(faceIndex, fennebexOff.face[offFace].color,
					fennebexOff.face[offFace].edgeColor));
			}

			// The end instruction for Segment information.
			objectSegment.End    = TotalInstructions;

			program.Add(InstructionSet.DrawOff);
			program.Add(offIndexes.Length);
			program.Add(offIndexes);
			++TotalInstructions;
			program.Add(dictionary.Count);

			objectSegment.DictEntry = dictionary.Count;
			objectSegment.Points    = (int[])allSegments.ToArray(typeof(int));
			// Adding null for shapes that are not hit-testable keeps the segments list in step
			// with DrawOff calls.
			if ( prim.hitMe )
				segments.Add(objectSegment);
			else
				segments.Add(null);

			dictionary.Add(prim);
		}

		// Add a Face3D instruction, return its index in the Pgm
		public int AddFace3D(Primitives.Face face)
		{
			// The returned index is the position of the opcode itself, while AddVector3D returns
			// the position after its opcode.
			int totalIndex = program.Count;
			program.Add(InstructionSet.DrawFace3D);
			program.Add(dictionary.Count);
			dictionary.Add(face);
			++TotalInstructions;
			return totalIndex;
		}

		// Add a Vector3D instruction
		public int AddVector3D(Primitives.Vector3D vector3d)
		{
			program.Add(InstructionSet.Vector3D);
			// The index points at the x operand, not the opcode, so readers must account for this
			// offset.
			int index = program.Count;
			program.Add(vector3d.x);
			program.Add(vector3d.y);
			program.Add(vector3d.z);
			++TotalInstructions;
			return index;
		}

		/// <summary>
		/// Draws a 3D rectangular prism in this virtual device.  Nothing
		/// is painted to the real device until the
		/// Download method is called.
		/// </summary>
		/// <param name="box">The 3D box</param>
		public void DrawBox3D(Primitives.Box3D box)
		{
			// Gravity boxes become one short instruction; other boxes go through the general face
			// path, passing the box both as shape geometry and as the dictionary primitive.
			if ( box.gravityBox )
				DrawGravityBox(box);
			else
				DrawOff(box, box);
		}
	}

	/// <summary>
	/// Compares an IComparer on two objects.  Used mainly to test if two Color
	/// objects ordinally are equal.
	/// </summary>
	public class ColorComparator : IComparer
	{
		/// <summary>
		/// Performs a test on two objects.
		/// </summary>
		/// <param name="obj1">The first object</param>
		/// <param name="obj2">The second object</param>
		/// <returns>>0 if obj1 > obj2, 0 if obj1 = obj2, <0 if obj1 < obj2</returns>
		public int Compare(object obj1, object obj2)
		{
			// Two matching colors give 0 and anything else gives 1, never a negative value, so
			// this only tests equality and is not a true ordering.
			if ( obj1 is System.Drawing.Color & obj2 is  System.Drawing.Color )
			{
				if ( ! ((System.Drawing.Color)obj1).Equals(obj2) )
					return 1;

				return 0;
			}

			return 1;
		}
	}

	/// <summary>
	/// Compares an IComparer on two objects.  Used mainly to test if two Color
	/// objects ordinally are equal.
	/// </summary>
	public class PolyLine3DComparator : IComparer
	{
		/// <summary>
		/// Performs a test on two objects.
		/// </summary>
		/// <param name="obj1">The first object</param>
		/// <param name="obj2">The second object</param>
		/// <returns>>0 if obj1 > obj2, 0 if obj1 = obj2, <0 if obj1 < obj2</returns>
		public int Compare(object obj1, object obj2)
		{
				if ( ! ((System.Drawing.Color)obj1).Equals(obj2) )
					return 1;

				return 0;

		}
	}

	/// <summary>
	/// Compares an IComparer on two objects.  Used mainly to test if two Color
	/// objects ordinally are equal.
	/// </summary>
	public class PointSet3DComparator : IComparer
	{
		/// <summary>
		/// Performs a test on two objects.
		/// </summary>
		/// <param name="obj1">The first object</param>
		/// <param name="obj2">The second object</param>
		/// <returns>>0 if obj1 > obj2, 0 if obj1 = obj2, <0 if obj1 < obj2</returns>
		public int Compare(object obj1, object obj2)
		{
			if ( ! ((System.Drawing.Color)obj1).Equals(obj2) )
				return 1;

			return 0;

		}
	}

	/// <summary>
	/// Holds information about a segment in the Program.  It is used to
	/// isolate a 3D object in a Graphics3D object and allow accessing
	/// the object's points directly.  Used for mainly image region
	/// creation.
	/// </summary>
	public class Segment
	{
		/// <summary>
		/// Gets or sets the dictionary entry of the primitive.
		/// </summary>
		public int DictEntry
		{ get { return MDictEntry; } set { MDictEntry = value; } }

		/// <summary>
		/// Gets or sets the points array for the segment.
		/// </summary>
		public int[] Points
		{ get { return MPoints; } set { MPoints = value; } }

		/// <summary>
		/// Gets or sets the depth of the segment.
		/// </summary>
		public float Depth
		{ get { return zValue; } set { zValue = value; } }

		private int   MDictEntry  = 0;
		int [] MPoints;
		private int   MStart      = 0;
		private int   MEnd        = 0;
		private float zValue; 

		/// <summary>
		/// Initializes the Segment object.
		/// </summary>
		public Segment()
		{
			DictEntry = 0;
			Points = null;
		}

		/// <summary>
		/// Initializes the Segment object with a specified dictionary entry and array
		/// of points.
		/// </summary>
		/// <param name="dictionaryEntry">The dictionary #</param>
		/// <param name="points">The array of points</param>
		public Segment(int dictionaryEntry, int[] points)
		{
			DictEntry = dictionaryEntry;
			Points    = points;
		}

		/// <summary>
		/// Gets or sets the start instruction for this segment.
		/// </summary>
		public int Start
		{ get { return MStart; } set { MStart = value; } }

		/// <summary>
		/// Gets or sets the end instruction for this segment.
		/// </summary>
		public int End
		{ get { return MEnd; } set { MEnd = value; } }
	}
}
