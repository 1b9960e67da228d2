using System;
using System.Drawing;

namespace Infragistics.UltraChart.Core.Util
{
	/// <summary>
	/// Text measuring for layout, done on a screen-compatible graphics surface.
	/// </summary>
	public sealed class Platform
	{
		private Platform() { }
		private static readonly System.Drawing.Graphics measure = System.Drawing.Graphics.FromImage(new Bitmap(1, 1));

		/// <summary>The size in pixels the text takes in the font.</summary>
		public static SizeF GetStringSizePixels(string text, Font font)
		{
			lock (measure)
				return measure.MeasureString(text ?? "", font);
		}

		/// <summary>
		/// A width in pixels that the given percentage of the strings fit in (100 gives the widest).
		/// </summary>
		public static int GetStringArrayAverageSizePixels(object[] texts, Font font, int percent)
		{
			if (texts == null || texts.Length == 0)
				return 0;
			float[] widths = new float[texts.Length];
			for (int i = 0; i < texts.Length; i++)
				widths[i] = GetStringSizePixels(System.Convert.ToString(texts[i]), font).Width;
			Array.Sort(widths);
			int index = (int)Math.Ceiling(widths.Length * Math.Max(1, Math.Min(100, percent)) / 100.0) - 1;
			return (int)Math.Ceiling(widths[Math.Max(0, index)]);
		}
	}

	/// <summary>
	/// Colour helpers for outlines and colour scaling.
	/// </summary>
	public sealed class MiscFunctions
	{
		private MiscFunctions() { }

		/// <summary>Moves the colour towards black by the fraction given (0 keeps it, 1 is black).</summary>
		public static Color DarkenColor(Color color, double amount)
		{
			double keep = 1 - Math.Max(0, Math.Min(1, amount));
			return Color.FromArgb(color.A, (int)(color.R * keep), (int)(color.G * keep), (int)(color.B * keep));
		}

		/// <summary>Moves the colour towards white by the fraction given (0 keeps it, 1 is white).</summary>
		public static Color LightenColor(Color color, double amount)
		{
			double a = Math.Max(0, Math.Min(1, amount));
			return Color.FromArgb(color.A, (int)(color.R + (255 - color.R) * a), (int)(color.G + (255 - color.G) * a), (int)(color.B + (255 - color.B) * a));
		}
	}

	/// <summary>The plane a 3D pie lies in.</summary>
	public enum PieOrientations
	{
		XY,
		YZ,
		ZX
	}
}
