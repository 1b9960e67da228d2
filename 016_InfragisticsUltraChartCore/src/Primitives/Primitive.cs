/*
 * Base for every scene item: the data row and column it belongs to (both -1 unless set), a value,
 * a hit flag and a draw colour. Its virtual methods return null or false, or do nothing.
 */
using System;
using System.Collections;
using System.Drawing;

namespace Infragistics.UltraChart.Core.Primitives
{
	[Serializable]
	public class Primitive
	{
		protected object layerRef;
		public int row  = -1;
		public int column = -1;
		public object Value = null;		
		public bool hitMe = false;
		public Color drawColor = Color.Black;

		public Primitive()
		{
			layerRef = null;
		}

		public Primitive( int row, int column, object layerRef)
		{
			this.row = row;
			this.column = column;
			this.layerRef = layerRef;
		}

		public virtual IList GetPrimitives()
		{
			return null;
		}

		public virtual bool HitTest(Point point)
		{
			return false;
		}

		public virtual void Highlight( SceneGraph scene, Color outlineColor, Color fillColor)
		{			
		}
		
		protected static bool InsideRectangle(Rectangle rect, Point point)
		{
			// A point on the left edge counts as outside, while one on the top, right or bottom
			// edge counts as inside.
			if (point.X > rect.Left  &&
				point.Y >= rect.Top &&
				point.X <= rect.Right &&
				point.Y <= rect.Bottom)
				return true;
			else 
				return false;
		}			
	}
}
