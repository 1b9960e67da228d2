#region Using directives
using System;
using System.Drawing;

using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Resources;
#endregion //Using directives

namespace Infragistics.UltraChart.Core.ColorModel
{
	/// <summary>
	/// A default implementation of color model, RandomColorModel assigns a color randomly to each data item to be
	/// represented in a given chart.
	/// </summary>
	public class RandomColorModel : SimpleColorModel
	{
		//Properties
		private Random				rnd								=	new Random();
		/// <summary>
		/// Filled only by InitializeColors once data is set. Until then every entry is the default
		/// value, Color.Empty.
		/// </summary>
		private Color[]				RNDcolorArray					=	new Color[RandomColorModel.MAX_RANDOM_COLORS];
		private bool				linearColorPointsModel			=	false;

		#region Constructors
		/// <summary> 
		/// Default constructor with no extra parameters.
		/// </summary>
		public RandomColorModel() 
		{ }

		/// <summary>
		/// Constructor specifying the alpha value (transparency) of the colors.
		/// </summary>
		/// <param name="alpha">The alpha value (transparency) of the model's colors</param>
		public RandomColorModel(byte alpha) 
		{
			this.alphaValue = alpha;
		}

		/// <summary>
		/// Constructor specifying the starting and ending colors of the color model,
		/// along with the alpha value (transparency) of the colors.
		/// </summary>
		/// <param name="colorStart">The starting color of the model's linearly determined colors</param>
		/// <param name="colorEnd">The ending color of the color model's linearly determined colors</param>
		/// <param name="alpha">The alpha value (transparency) of the models colors</param>
		public RandomColorModel(Color colorStart, Color colorEnd, byte alpha) : base(colorStart, colorEnd, alpha) 
		{
			this.linearColorPointsModel = true;
			// The distance is set directly here rather than through CalculateDistance. A value of
			// 0 is then raised to 1 so that rnd.Next and the division in getRandomColorLinear stay
			// valid.
			this.colorDistance = (int) System.Math.Floor(System.Math.Sqrt(
				(this.colorEnd.R - this.colorStart.R) * (this.colorEnd.R - this.colorStart.R) +
				(this.colorEnd.G - this.colorStart.G) * (this.colorEnd.G - this.colorStart.G) +
				(this.colorEnd.B - this.colorStart.B) * (this.colorEnd.B - this.colorStart.B)));

			if (this.colorDistance == 0) 
			{
				this.colorDistance = 1;
			}	
		}
		#endregion //Constructors

		#region Methods
		/// <summary>
		/// Returns the correct color to use for the outline of a given data point (as represented by
		/// its row, column and data values).
		/// </summary>
		/// <param name="row">The row of the data point</param>
		/// <param name="column">The column of the data point</param>
		/// <param name="datavalue">The data value of the data point</param>
		/// <returns>The outline color of the data point</returns>
		public override Color GetOutlineColor( int row, int column, double datavalue ) 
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
			if (this.RNDcolorArray == null) 
			{
				return Color.Black;
			}
			int randomIndex, baseNum, baseCount;
			if (this.colorByRow) 
			{
				// Series wrap through the 255 cached colors, so series 255 repeats the color of
				// series 0.
				randomIndex = row % this.RNDcolorArray.Length;
				baseNum = column;
				baseCount = this.data.GetColumnCount();
			} 
			else 
			{
				randomIndex = column % this.RNDcolorArray.Length;
				baseNum = row;
				baseCount = this.data.GetRowCount();
			}
			Color originalColor = this.RNDcolorArray[randomIndex];
			Color newColor = this.ScaleColor(originalColor, baseNum, baseCount);
			if (this.grayModel) 
			{
				return this.GetGrayscaleColor(newColor);
			} 
			else 
			{
				return newColor;
			}
		}

		/// <summary>
		/// Method called where the color model resets any instance variables
		/// necessary for storing internal state while fetching outline and fill colors.
		/// This allows for a stateless model to 'reset' itself to a default state prior
		/// to being allowed to regenerate the state of the color model. This is commonly
		/// used in cases like non-destructive detection.
		/// </summary>
		public override void ResetColorModel() 
		{
			// Rebuilds the random cache, so colors change after a reset. It does nothing while
			// data is null.
			this.InitializeColors();
		}

		/// <summary> 
		/// Auxillary; returns a random color with maximal prejudice.
		/// </summary>
		/// <returns>A random alpha-blended color</returns>
		private Color getColorRandom() 
		{
			// Random.Next(255) returns 0 to 254, so no channel ever reaches 255.
			return Color.FromArgb( this.alphaValue, this.rnd.Next( 255 ), this.rnd.Next( 255 ), this.rnd.Next( 255 ) );
		}    

		/// <summary> 
		/// Auxillary; returns a linearly interpolated color with maximal prejudice.
		/// </summary>
		/// <returns>A again, random (but linear) alpha-blended color</returns>
		private Color getRandomColorLinear() 
		{
			// r runs from 0 to distance - 1, so the end color itself is never returned. For
			// example, black to white with r = 220 gives 0 + 220 * 255 / 441 = 127.
			int r = this.rnd.Next( this.colorDistance );
			int rValue = this.colorStart.R + (r * (this.colorEnd.R - this.colorStart.R) / this.colorDistance),
				gValue = this.colorStart.G + (r * (this.colorEnd.G - this.colorStart.G) / this.colorDistance),
				bValue = this.colorStart.B + (r * (this.colorEnd.B - this.colorStart.B) / this.colorDistance);
			return Color.FromArgb(this.alphaValue, rValue, gValue, bValue);
		}

		/// <summary>
		/// Initializes all color computations internal to the RandomColorModel.
		/// Often subclass will cache certain values to be used when providing outline and fill colors
		/// during the Paint pass. By initializing this data prior to the paint pass, the paint pass
		/// will run a much more efficiently. Some color models require data prior to caching values this
		/// is especially true for color models that are generated based on the actual data of the chart
		/// being painted - see the RandomColorModel for an example.
		/// </summary>
		protected override void InitializeColors() 
		{
			// Without data the cache is left as it was. Callers must set data before asking for
			// fills.
			if (this.data == null) 
				return;
			for (int i=0; i<RandomColorModel.MAX_RANDOM_COLORS; i++) 
			{
				this.RNDcolorArray[i] = this.linearColorPointsModel ? this.getRandomColorLinear() : this.getColorRandom();
			}
		}
		#endregion //Methods

		#region Constants
		private static int		MAX_RANDOM_COLORS				=	255;
		#endregion //Constants
	}
}
