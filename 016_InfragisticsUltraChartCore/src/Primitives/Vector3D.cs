using System;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// A simple, lightweight class for representing three-dimensional
	/// positions and directions.
	/// </summary>
	/// <remarks>
	/// This class contains a few convenience vector operations that
	/// performed statically to the objects passed as parameters.  These
	/// operations were designed to create an expression-like syntax for
	/// the 3D drawing, matrix and vector graph features in this application.
	/// </remarks>
	/// <example> Example declarations and overloaded mathematical operations
	/// <code>
	///	    Vector3D				A, B, C;
	///
	///	    // Normalize a 3-vector
	///	    A.Normalize();
	///
	///	    // Reverse a vector
	///	    A.Reverse();
	///
	///	    // Get the magnitude of a vector
	///	    magnitude = A.Length ();
	///
	///	    // Overloaded member functions
	///	    B = Vector3D.Add(A, B);
	///	    A = Vector3D.Sub(A, B);
	///	    A = Vector3D.Scale(f, A);
	///	    magnitude = Vector3D.Len(A);
	///	</code>
	/// </example>
	public class Vector3D
	{
		#region Public Instance Fields
		/// <summary> The X-component of this vector.  I.e., the distance of this vector along the horizontal (perpendicular) axis.</summary>
		public float x = 0; // x component
		/// <summary> The Y-component of this vector.  I.e., the distance of this vector along the vertical (up-down) axis.</summary>
		public float y = 0; // y component
		/// <summary> The Z-component of this vector.  I.e., the distance of this vector along the depth (back-forward) axis.</summary>
		public float z = 0; // z component
		#endregion Public Instance Fields

		#region Construction/Destruction
		/// <summary>Constructs a Vector3D class with all fields zero valued.</summary>
		public Vector3D() {;} // constructors


		/// <summary>Construct a Vector3D class from another Vector3D class.</summary>
		public Vector3D(Vector3D vector)
		{
			x = vector.x;
			y = vector.y;
			z = vector.z;
		}


		/// <summary>Constructs a Vector3D class from three floating-point values.</summary>
		public Vector3D(float x, float y, float z)
		{
			this.x = x;
			this.y = y;
			this.z = z;
		}

		#endregion Constructors

		#region Instance Methods
		/// <summary>Normalize this Vector3D in place.</summary>
		/// <returns>A reference to this Vector3D instance.</returns>
		public Vector3D Normalize()
		{
			// A zero vector is returned unchanged, which avoids dividing by zero.
			float len = Length();

			if (len == 0)
				return this;

			// One reciprocal and three multiplies; for (3,4,0), len is 5, f is 0.2, giving
			// (0.6,0.8,0).
			float f = 1.0f/len;

			x*=f;
			y*=f;
			z*=f;

			return this;
		}


		/// <summary>Invert this Vector3D in place.</summary>
		/// <returns>A reference to this Vector3D instance.</returns>
		public Vector3D Reverse()
		{
			x = -x;
			y = -y;
			z = -z;
			return this;
		}


		/// <summary>Compute the magnitude of this Vector3D.</summary>
		/// <returns>The distance from the origin to this Vector3D.</returns>
		public float Length()
		{
			return (float)Math.Sqrt(x * x + y * y + z * z);
		}
		#endregion Instance Methods

		#region Static Methods
		/// <summary>Normalize the cross product of two vectors and return the result as a new Vector3D.</summary>
		/// <param name="a">One of the vectors of the cross product.</param>
		/// <param name="b">The other vector of the cross product.</param>
		/// <returns>The direction normal computed from the two input vectors.</returns>
		public static Vector3D GetNormal(Vector3D a, Vector3D b)
		{ 
			// Normalize works in place on the new cross-product vector, so neither input is
			// changed.
			return (Vector3D.VectorProduct(a,b).Normalize());
		}


		/// <summary>Normalize the cross product of the vectors created from the difference of the points passed from the first.</summary>
		/// <param name="a">One of the vectors of the cross product.</param>
		/// <param name="b">The other vector of the cross product.</param>
		/// <param name="c">The start point from which to make two difference vectors to use as the cross product components.</param>
		/// <returns>The direction normal computed from the three input vectors.</returns>
		public static Vector3D GetNormal(Vector3D a, Vector3D b, Vector3D c)
		{ 
			return (Vector3D.VectorProduct(a,b,c).Normalize());
		}


		/// <summary>Compute the cross product of two vectors and return the result as a new Vector3D.</summary>
		/// <param name="a">The first of the two vectors for which to compute the cross product.</param>
		/// <param name="b">The second of the two vectors for which to compute the cross product.</param>
		/// <returns>The cross product computed from the two input vectors.</returns>
		public static Vector3D VectorProduct(Vector3D a, Vector3D b )
		{
			// Right-handed cross product; XDir × YDir gives (0,0,1).
			return new Vector3D(a.y*b.z - b.y*a.z, 
				a.z*b.x - b.z*a.x, 
				a.x*b.y - b.x*a.y);
		}


		/// <summary>Compute the cross products of the difference between the points passed in as parameters.</summary>
		/// <param name="a">The start point from which to make two difference vectors for the cross product.</param>
		/// <param name="b">The second point from which to make two difference vectors for the cross product.</param>
		/// <param name="c">The last point from which to make two difference vectors for the cross product.</param>
		/// <returns>The cross product computed from the two difference vectors.</returns>
		public static Vector3D VectorProduct(Vector3D a, Vector3D b, Vector3D c )
		{
			// Edges b−a and c−a from the shared corner a; swapping b and c flips the normal.
			return Vector3D.VectorProduct(Vector3D.Sub(b,a),Vector3D.Sub(c,a));
		}


		/// <summary>Compute the dot product of two normalized vectors.</summary>
		/// <param name="a">The first of the two vectors for which to compute the dot product.</param>
		/// <param name="b">The second of the two vectors for which to compute the dot product.</param>
		/// <returns>The dot product of the two <u>normalized</u> vectors.</returns>
		public static float Angle(Vector3D a, Vector3D b)
		{
			// Normalizes both arguments in place, so callers' vectors change length. The result is
			// the cosine of the angle between them, not an angle; it is 0 if either input is zero.
			a.Normalize();
			b.Normalize();

			return (a.x * b.x) + (a.y * b.y) + (a.z * b.z);
		}


		/// <summary>Return a new vector representing the sum of the input parameters.</summary>
		public static Vector3D Add(Vector3D a, Vector3D b)
		{
			// Returns a new vector and leaves both inputs unchanged.
			return new Vector3D(a.x + b.x, a.y + b.y, a.z + b.z);
		}


		/// <summary>Return a new vector representing the difference of the input parameters.</summary>
		public static Vector3D Sub(Vector3D a, Vector3D b)
		{
			// Computes a − b; the order matters.
			return new Vector3D(a.x - b.x, a.y - b.y, a.z - b.z);
		}


		/// <summary>Scale a vector by the amount specified by the given value.</summary>
		/// <param name="f">The scaling factor.</param>
		/// <param name="a">The vector to be scaled.</param>
		/// <returns>The scaled vector representation.</returns>
		public static Vector3D Scale(float f, Vector3D a)
		{
			return new Vector3D(f * a.x, f * a.y, f * a.z);
		}


		/// <summary>Compute the length of a Vector3D.</summary>
		/// <param name="a">The vector for which length is computed.</param>
		/// <returns>The length of the vector.</returns>
		public static float Len(Vector3D a)
		{
			// Same result as the instance Length method.
			return (float)Math.Sqrt(a.x * a.x + a.y * a.y + a.z * a.z);
		}
		#endregion Static Methods

		#region Static Fields
		/// <summary>Unary vector in X direction.</summary>
		public static readonly Vector3D XDir=new Vector3D(1,0,0);
		/// <summary>Unary vector in Y direction.</summary>
		public static readonly Vector3D YDir=new Vector3D(0,1,0);
		/// <summary>Unary vector in Z direction.</summary>
		public static readonly Vector3D ZDir=new Vector3D(0,0,1);
		/// <summary>Unary vector in -X direction.</summary>
		public static readonly Vector3D MinusXDir=new Vector3D(-1,0,0);
		/// <summary>Unary vector in -Y direction.</summary>
		public static readonly Vector3D MinusYDir=new Vector3D(0,-1,0); // direction vectors
		/// <summary>Unary vector in -Z direction.</summary>
		public static readonly Vector3D MinusZDir=new Vector3D(0,0,-1);
		#endregion Static Fields

		#region Overrides
		/// <summary>Creates a string in the form of "(x, y, z)".</summary>
		/// <returns>Creates a string in the form (x, y, z).</returns>
		public override string ToString()
		{
			// Each part gets two decimals and at least one integer digit, so 1.5 prints as 1.50.
			return "(" + x.ToString("##0.00") + ", " + y.ToString("##0.00") + ", " + z.ToString("##0.00") + ")";
		}
		#endregion Overrides
	}
}
