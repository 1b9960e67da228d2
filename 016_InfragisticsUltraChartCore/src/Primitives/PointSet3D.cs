using System.Collections;
using System.Drawing;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Core.Util;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// Marks each 3D data point with either a font character or a stock symbol icon, and gives
	/// every point the same hit-test radius.
	/// </summary>
	public class PointSet3D : Symbol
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
		public DataPoint3D[]	points;
		/// <summary> The font in which to draw the character parameter.</summary>
		public Font	font;
		/// <summary> The character string to draw in the Font parameter.	Used only if drawing normal font characters.</summary>
		public char		character;
		#endregion Public Instance Fields

		#region Construction/Destruction
		///<summary> Constructs a PointSet object using font characters to mark each datapoint.</summary>
		public  PointSet3D (DataPoint3D[] points, Font font, char character)
		{
			// The fields must be set before ComputeHitTestRadius, which reads the icon, font and
			// character.
			this.points = points;
			this.font = font;
			this.character = character;
			ComputeHitTestRadius();
		}

		///<summary> Constructs a PointSet object using symbol icons to mark each datapoint.</summary>
		public  PointSet3D (DataPoint3D[] points, SymbolIcon icon, SymbolIconSize iconSize)
			: base (icon, iconSize)
		{
			// The points must be assigned before ComputeHitTestRadius, which loops over them; a
			// null array throws there.
			this.points = points;
			ComputeHitTestRadius();
		}
		#endregion

		#region Utility Methods
		/// <summary>Compute hit test radius based on font character string bounding rect or stock symbol size.</summary>
		void ComputeHitTestRadius()
		{
			// Character mode uses the larger side of the measured glyph as the radius, so the
			// whole glyph counts as a hit. Icon mode uses half the enum's integer value, so a size
			// worth 10 gives a radius of 5.
			int r;
			// Invalid means no icon was chosen, so the font and character must be set or the
			// measurement has nothing to measure.
			if (icon == SymbolIcon.Invalid)
			{
                SizeF size = Platform.GetStringSizePixels(character.ToString(), font);
				r = size.Width>size.Height ? (int)size.Width : (int)size.Height;
			}
			else
			{
				r = (int)iconSize / 2;
			}

			// Overwrites any radius already on the points; an empty array leaves nothing to
			// change.
			for (int i=0; i<this.points.Length; i++)
				this.points[i].hitTestRadius = r;
		}
		#endregion Utility Methods

		#region Overrides
		/// <summary>Returns a reference to the primitives (DataPoint3D objects) of this primitive.</summary>
		/// <returns>
		/// An IList reference to the list of DataPoints; this is a const reference.  If you modify the
		/// contained items, you <I>must</I> call IChartRenderer.CacheDataPoints() afterwards to keep the 
		/// primitive hit test cache in good shape.
		/// </returns>
		public override IList GetPrimitives()
		{
			// Returns the array itself, not a copy; callers editing the items must refresh the
			// hit-test cache.
			return this.points;
		}
		#endregion Overrides
	}
}
