#region Using directives
using System;
using System.Drawing;

using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Resources;
#endregion //Using directives

namespace Infragistics.UltraChart.Core.ColorModel
{
	/// <summary>
	/// This is a basic color model that uses a given a set of colors to assign.
	/// </summary>
	public class CustomColorModel : SimpleColorModel
	{
		//Properties
		private Color[]			customPalette						= null;
		/// <summary>
		/// When true, each call draws a fresh random palette entry, so the same point can change
		/// color between paints until ResetColorModel.
		/// </summary>
		private bool			colorArrayRandom					= false;
		private Random			rnd									= new Random();
		
		#region Constructors
		/// <summary>
		/// Constructor specifying the custom color array used by the model (in round-robin
		/// see 'GetFillColor') or using said array at random, along with the alpha value (transparency) of the colors.
		/// </summary>
		/// <param name="colorArray">The custom colors to use for the model</param>
		/// <param name="random">Determines if the colors are derived in a round-robin (false) or randomly (true)</param>
		/// <param name="alpha">The alpha value (transparency) of the models colors</param>
		public CustomColorModel(Color[] colorArray, bool random, byte alpha) 
		{
			this.customPalette = colorArray;
			this.colorArrayRandom = random;
			this.alphaValue = alpha;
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
			// A null or empty palette falls back to white. This check also keeps the modulo below
			// from dividing by zero.
			if (this.customPalette == null || this.customPalette.Length < 1) 
			{
				return Color.White;
			}
			int	i;
			int baseNum, baseCount;
			if (this.colorByRow) 
			{
				// Series wrap through the palette in round-robin. For example, with 3 colors, row
				// 4 uses entry 4 % 3 = 1. The other axis only drives the shading.
				i = (row % this.customPalette.Length);
				baseNum = column;
				// Reads data, so SetData must come before any call with a palette given.
				baseCount = this.data.GetColumnCount();
			} 
			else 
			{
				i = (column % this.customPalette.Length);
				baseNum = row;
				baseCount = this.data.GetRowCount();
			}

			Color color = System.Drawing.Color.Blue;

			if( this.colorArrayRandom ) 
			{
				color = this.customPalette[this.rnd.Next( this.customPalette.Length )];
			} 
			else 
			{
				color = customPalette[i];
			}
			Color newColor = this.ScaleColor(color, baseNum, baseCount);
			if (this.grayModel) 
			{
				// The grayscale result keeps the scaled color's own alpha; alphaValue is applied
				// only on the non-gray path.
				return this.GetGrayscaleColor(newColor);
			} 
			else 
			{
				return Color.FromArgb(this.alphaValue, newColor);
			}
		}

		/// <summary>
		/// Method called where the color model resets any instance variables
		/// necessary for storing internal state while fetcting outline and fill colors.
		/// This allows for a stateless model to 'reset' itself to a default state prior
		/// to being allowed to regenerate the state of the color model. This is commonly
		/// used in cases like non-destructive detection.
		/// </summary>
		public override void ResetColorModel() 
		{
			// A new Random is seeded from the clock, so random picks made after a reset will
			// differ from the ones before it.
			this.rnd = new Random();
		}

		/// <summary>
		/// The CustomColorModel caches nothing when its data is set, so there are no colors to initialize.
		/// </summary>
		protected override void InitializeColors()
		{ }
		#endregion //Methods
	}
}
