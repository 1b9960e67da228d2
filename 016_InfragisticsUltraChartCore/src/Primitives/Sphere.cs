using System.Drawing;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Sphere is the primitive used to represent 
	/// 3-dimensional spheres.
	/// </summary>
	public class Sphere : PrimitiveShape
	{
		#region Public Instance Variables
		/// <summary> Position vector representing the location of the center of the sphere.</summary>
		public Vector3D pos;	
		/// <summary> Radius of the sphere.</summary>
		public float	radius;		
		#endregion Public Instance Variables

		#region Constructors
		/// <summary>Construct a zero-sized sphere positioned at the origin.</summary>
		public Sphere()
		{
			// The radius defaults to 2, not zero, in spite of the summary above.
			this.pos		= new Vector3D();
			this.radius	= 2.0f;
			this.drawColor		= Color.Black;
			// An empty fill color means no fill color has been chosen.
			this.fillColor	= Color.Empty;
		}


		/// <summary>Construct a sphere located at the specified position.</summary>
		public Sphere(Vector3D pos)
		{
			this.pos		= pos;
			this.radius	= 2.0f;
			this.drawColor		= Color.Black;
			this.fillColor	= Color.Empty;
		}


		/// <summary>Construct a sphere located at the specified position with the specified radius.</summary>
		public Sphere(Vector3D pos, float radius)
		{
			this.pos		= pos;
			this.radius	= radius;
			this.drawColor		= Color.Black;
			this.fillColor	= Color.Empty;
		}


		/// <summary>Construct a sphere located at the specified position with the specified radius.</summary>
		public Sphere(Vector3D pos, float radius, Color fillColor)
		{
			this.pos		= pos;
			this.radius	= radius;
			// Assigns the field to itself, so drawColor keeps whatever the base class set.
			this.drawColor		= drawColor;
			this.fillColor	= fillColor;
		}


		/// <summary>Construct a sphere located at the specified position with the specified radius.</summary>
		public Sphere(Vector3D pos, float radius, Color fillColor, Color drawColor)
		{
			this.pos		= pos;
			this.radius	= radius;
			this.drawColor		= drawColor;
			this.fillColor	= fillColor;
		}
		#endregion Constructors
	}
}
