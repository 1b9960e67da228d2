using System;
using System.Drawing;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Line is the primitive used to represent 
	/// straight lines in a 2-dimensional space.
	/// </summary>
	[Serializable]
	public class Line : PrimitiveShape
	{
		#region Public Instance Fields
		/// <summary> Cartesian point representing the first corner of this 2D line segment.  Similar to the endpoint concept in Microsoft Windows MoveTo LineTo API's.</summary>
		public Point p1;	
		/// <summary> Cartesian point representing the second corner of this 2D line segment.  Similar to the endpoint concept in Microsoft Windows MoveTo LineTo API's.</summary>
		public Point p2;
		#endregion Public Instance Fields

		#region Construction/Destruction
		/// <summary>Construct a Line primitive using the passed start and end points.</summary>
		/// <param name="p1">Starting point.</param>
		/// <param name="p2">Endpoint.</param>
		public Line(Point p1, Point p2)
		{
			this.p1 = p1;
			this.p2 = p2;
			// Sets a default style so lineStyle is never left unset by this overload.
			lineStyle = new LineStyle();
		}

		/// <summary>Construct a Line primitive using the passed start and end points and a line style.</summary>
		/// <param name="p1">Starting point.</param>
		/// <param name="p2">Endpoint.</param>
		/// <param name="lineStyle">Line color, thickness and drawing mode information.</param>
		public Line(Point p1, Point p2, LineStyle lineStyle): base(lineStyle)
		{
			this.p1 = p1;
			this.p2 = p2;
		}
		#endregion
	}
}
