using System;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Line3D is the primitive used to represent 
	/// straight lines in a 3-dimensional space.
	/// </summary>
	[Serializable]
	public class Line3D : PrimitiveShape
	{
		#region Public Instance Variables
		/// <summary>
		/// First endpoint; the default constructor sets both endpoints to the origin, giving a
		/// zero-length line.
		/// </summary>
		public Vector3D	p1;
		public Vector3D	p2;
		#endregion Public Instance Variables

		#region Constructors
		/// <summary> Construct a 3D line with zero valued vector corners.</summary>
		public Line3D()
		{
			p1 = new Vector3D(0,0,0);
			p2 = new Vector3D(0,0,0);
			// Sets a fresh LineStyle so the line always has a style; the style-taking overload
			// passes its style to the base instead.
			lineStyle = new LineStyle();
		}


		/// <summary> Construct a 3D line with user specified vector corners.</summary>
		public Line3D(Vector3D p1, Vector3D p2)
		{
			this.p1 = p1;
			this.p2 = p2;
			lineStyle = new LineStyle();
		}


		/// <summary> Construct a 3D line with user specified vector corners and user specified line style.</summary>
		public Line3D(Vector3D p1, Vector3D p2, LineStyle lineStyle) : base(lineStyle)
		{
			this.p1 = p1;
			this.p2 = p2;
		}
		#endregion Constructors
	}
}
