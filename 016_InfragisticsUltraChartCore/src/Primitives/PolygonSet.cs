using System;
using System.Drawing;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// A group of polygons held as one primitive.
	/// </summary>
	public class PolygonSet : PrimitiveShape
	{
		#region Public Instance Methods
		/// <summary> Sets the array of Polygons that compose this PolygonSet. </summary>
		/// <param name="polyArray"/>
		public void SetPolygons(Polygon[] polyArray)
		{
			polygons = polyArray;
			// Marks the bounding box for recalculation whenever the polygons are replaced.
			staleBoundingBox = true;
		}


		/// <summary> Returns the array of Polygons. </summary>
		/// <returns> An array of Polygons. </returns>
		public Polygon[] GetPolygons()
		{
			return polygons;	
		}
		#endregion Public Instance Methods

		#region Private Variables
		/// <summary>An array of Polygons that compose this PolygonSet.</summary>
		private Polygon[] polygons;
		/// <summary>The bounding box that will contain all of the X and Y values.</summary> 
		private Rectangle boundingBox;
		/// <summary>Flags whether to recalculate bounding box</summary>
		private bool staleBoundingBox;
		#endregion Private Variables
	}
}
