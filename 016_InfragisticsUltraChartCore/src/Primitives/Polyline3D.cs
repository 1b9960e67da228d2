/*
 * Keeps an open 3D line as a DataPoint3D array, optionally styled, and exposes that array through
 * GetPrimitives.
 */
using System.Collections;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Primitives
{
	public class Polyline3D : PrimitiveShape
	{
		public DataPoint3D[]	points;
		public Polyline3D (DataPoint3D[] points)
		{
			this.points = points;
		}
		public Polyline3D (DataPoint3D[] points, LineStyle style) : base (style)
		{
			this.points = points;
		}
		/// <summary>
		/// Returns the stored array itself as the IList.
		/// </summary>
		public override IList GetPrimitives()
		{
			return this.points;
		}
	}
}
