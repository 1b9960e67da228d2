using System.Collections;
using System.Drawing;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Core.Util;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// 2D counterpart of PointSet3D: one shared hit-test radius for every DataPoint, from glyph
	/// size or icon size.
	/// </summary>
	public class PointSet : Symbol
	{
		/// <summary>
		/// If this value is passed as the iconSize parameter of PointSet,
		/// the hit test radius will be computed based on the size of the 
		/// character bounding rect (if drawing symbol icons) or the size 
		/// the passed SymbolIconSize value.
		/// </summary>
		public const int IconSizeAuto = -1;

		#region Public Instance Fields
		/// <summary> An array of DataPoints representing the coordinates of the symbols in the series.</summary>
		public DataPoint[]	points;
		/// <summary> The font in which to draw the character parameter.</summary>
		public Font	font;
		/// <summary> The character string to draw in the Font parameter.	Used only if drawing normal font characters.</summary>
		public char		character;
		#endregion Public Instance Fields

		#region Construction/Destruction
		///<summary> Constructs a PointSet object using font characters to mark each datapoint.</summary>
		public  PointSet (DataPoint[] points, Font font, char character)
		{
			// The fields must be set before ComputeHitTestRadius, which reads them.
			this.points = points;
			this.font = font;
			this.character = character;
			ComputeHitTestRadius();
		}

		///<summary> Constructs a PointSet object using symbol icons to mark each datapoint.</summary>
		public  PointSet (DataPoint[] points, SymbolIcon icon, SymbolIconSize iconSize)
			: base (icon, iconSize)
		{
			this.points = points;
			ComputeHitTestRadius();
		}
		#endregion

		#region Utility Methods
		/// <summary>Compute hit test radius based on font character string bounding rect or stock symbol size.</summary>
		void ComputeHitTestRadius()
		{
			int r;
			if (icon == SymbolIcon.Invalid)
			{
                SizeF size = Platform.GetStringSizePixels(character.ToString(), font);
				// The larger side of the glyph is used; an 8×14 glyph gives r = 14.
				r = size.Width>size.Height ? (int)size.Width : (int)size.Height;
			}
			else
			{
				// Half the integer value of the icon-size enum.
				r = (int)iconSize / 2;
			}

			// A null points array throws here during construction.
			for (int i=0; i<this.points.Length; i++)
				this.points[i].hitTestRadius = r;
		}
		#endregion Utility Methods

		#region Overrides
		/// <summary>Returns a reference to the primitives (DataPoint objects) of this primitive.</summary>
		/// <returns>
		/// An IList reference to the list of DataPoints; this is a const reference.  If you modify the
		/// contained items, you <I>must</I> call IChartRenderer.CacheDataPoints() afterwards to keep the 
		/// primitive hit test cache in good shape.
		/// </returns>
		public override IList GetPrimitives()
		{
			// Returns the live array; after editing the items, refresh the hit-test cache.
			return this.points;
		}
		#endregion Overrides
	}
}
