using System.Drawing;

using Infragistics.UltraChart.Shared.Styles;
namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary>
	/// A primitive encapsulating a bitmap.
	/// </summary>
	public class ChartImage : Primitive
	{
		#region Public Variables
		/// <summary>The Bitmap to paste into the destination.</summary>
		public Image image;
		/// <summary>The bounds of the thumbnail.</summary>
		public Rectangle bounds;
		/// <summary>How to fit the image in the destination.</summary>
		public ImageFitStyle FitStyle;
		#endregion Public Variables

		#region Constructors
		/// <summary>Constructs a ChartImage object to encapsulate a bitmap.</summary>
		/// <param name="image">The source image.</param>
		/// <param name="rect">The rectangle defining the bounds of the destination image.</param>
		public ChartImage(Image image, Rectangle rect)
		{
			// Keeps a reference to the image; this class does not dispose it.
			this.image = image;
			bounds = rect;
		}
		#endregion Constructors
	}
}
