#region Using directives
using System;
using System.Drawing;

using Infragistics.UltraChart.Resources;
#endregion //Using directives

namespace Infragistics.UltraChart.Core.ColorModel
{
	/// <summary>
	/// Implementation of a linear color model, a default color model that fills a specifed data range
	/// with a smooth linearly varying color. This is one of the standard color fill models.
	/// </summary>
	public class LinearColorModel : SimpleColorModel
	{
		#region Constructors
		/// <summary> Default constructor.
		/// </summary>
		public LinearColorModel() : base() { }

		/// <summary>
		/// Constructor specifying the starting and ending colors of the color model,
		/// along with the alpha value (transparency) of the colors.
		/// </summary>
		/// <param name="startColor">The starting color of the color model</param>
		/// <param name="endColor">The ending color of the color model</param>
		/// <param name="alpha">The alpha value (transparency) of the models colors</param>
		public LinearColorModel( Color startColor, Color endColor, byte alpha ) : base( startColor, endColor, alpha ) { }
		#endregion //Constructors

		#region Methods
		/// <summary>
		/// Returns the correct color to use for the outline of a given data point (as represented by
		/// its row, column and data values).
		/// </summary>
		/// <param name="row">The row of the data point</param>
		/// <param name="column">The column of the data point</param>
		/// <param name="dataValue">The data value of the data point</param>
		/// <returns>The outline color of the data point</returns>
		public override Color GetOutlineColor( int row, int column, double dataValue ) 
		{
			return Color.FromArgb( this.alphaValue, Color.Black );
		}

		/// <summary>
		/// Returns the correct color to use for the fill of a given data point (as represented by
		/// its row, column and data values).
		/// </summary>
		/// <param name="row">The row of the data point</param>
		/// <param name="column">The column of the data point</param>
		/// <param name="dataValue">The data value of the data point</param>
		/// <returns>The fill color of the data point</returns>
		public override Color GetFillColor( int row, int column, double dataValue ) 
		{
			// When start and end are the same there is nothing to blend. This returns early before
			// the distance could be 0 and before data is read.
			if (this.GetStartColor().Equals(this.GetEndColor())) 
			{
				return Color.FromArgb(this.alphaValue, this.GetStartColor());
			} 
			else 
			{
				return this.getColor( row, column );
			}
		}

		private Color getColor(int row, int column) {
			Color retColor = Color.Beige;
			if (this.paletteGiven && this.palette != null) {
				// With rotatePalette true, which is the default, the next assignment wraps column
				// by the palette length and overrides this one. For example, column 5 of a 3-color
				// palette uses entry 2.
				if (column < this.palette.Length)
					retColor = this.palette[column];
				if (this.rotatePalette)
					retColor = this.palette[column % this.palette.Length];
			} else {
				int baseCount, baseNum, seriesNum, seriesCount;
				if (this.staleDistance) { 
					this.CalculateDistance(); 
				}
				if (this.colorByRow) {
					baseCount = this.data.GetRowCount();
					baseNum = row;
					seriesNum = column;
					seriesCount = this.data.GetColumnCount();
				} else {
					baseCount = this.data.GetColumnCount();
					baseNum = column;
					seriesNum = row;
					seriesCount = this.data.GetRowCount();
				}
				// Equal start and end colors give a distance of 0. Raising it to 1 keeps the
				// divisions below from failing.
				if (this.colorDistance < 1) {
					this.colorDistance = 1;
				}
				// Integer step per item along the blend. For example, black to white over 4
				// columns gives 441 / 4 = 110, and column 2 gets R = 0 + (2 * 110 * 255) / 441 =
				// 127. A baseCount of 0 throws DivideByZeroException.
				int increment = this.colorDistance / baseCount;
				int rvalue = this.colorStart.R + (baseNum * increment * (this.colorEnd.R - this.colorStart.R)) / colorDistance,
					gvalue = this.colorStart.G + (baseNum * increment * (this.colorEnd.G - this.colorStart.G)) / colorDistance,
					bvalue = this.colorStart.B + (baseNum * increment * (this.colorEnd.B - this.colorStart.B)) / colorDistance;
				// Clamp each channel, since Color.FromArgb throws outside 0 to 255.
				if (rvalue < 0)		rvalue = 0;
				if (rvalue > 255)	rvalue = 255;
				if (gvalue < 0)		gvalue = 0;
				if (gvalue > 255)	gvalue = 255;
				if (bvalue < 0)		bvalue = 0;
				if (bvalue > 255)	bvalue = 255;
				retColor = Color.FromArgb(this.alphaValue, rvalue, gvalue, bvalue);
				Color newColor = this.ScaleColor(retColor, seriesNum, seriesCount);
				if (this.grayModel) {
					return this.GetGrayscaleColor(newColor);
				} else {
					return newColor;
				}
			}
			return retColor;
		}
		#endregion //Methods
	}
}
