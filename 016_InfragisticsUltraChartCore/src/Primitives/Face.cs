/*
 * Holds one face of a mesh as an array of vertex indices with fill color, edge color, edge width
 * and a depth value.
 */
using System.Drawing;

namespace Infragistics.UltraChart.Core.Primitives
{
	public class Face
	{
		// Public Instance Variables
		public int[]		index;
		public Color		color;
		public Color		edgeColor;
		public int			edgeWidth;
		public float		zdepth;

		/// <summary>
		/// Edge color falls back to the face color and edge width to 1; zdepth is never set here,
		/// so it stays 0.
		/// </summary>
		public Face(int[] index, Color faceColor)
		{
			this.index = index;
			color = faceColor;
			edgeColor = faceColor;
			edgeWidth = 1;
		}

		public Face(int[] index, Color faceColor, Color edgeColor)
		{
			this.index = index;
			color = faceColor;
			this.edgeColor = edgeColor;
			edgeWidth = 1;
		}

		public Face(int[] index, Color faceColor, Color edgeColor, int edgeWidth)
		{
			this.index = index;
			color = faceColor;
			this.edgeColor = edgeColor;
			this.edgeWidth = edgeWidth;
		}
	}
}
