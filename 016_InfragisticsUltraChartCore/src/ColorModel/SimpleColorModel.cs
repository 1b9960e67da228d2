#region Using directives
using System;
using System.Drawing;

using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared.Styles;
#endregion //Using directives

namespace Infragistics.UltraChart.Core.ColorModel
{
	/// <summary>
	/// The (skimpy) default color model. This is the base class that all other color models are based on.
	/// </summary>
	public class SimpleColorModel : IColorModel
	{
		//Properties
		protected IChartData				data;
		protected Color[]					palette;
		protected int						Brightness, 
											Contrast;
		protected bool						paletteGiven = false;
		protected Color						colorStart = DefaultConstants.DefaultColorStart,
											colorEnd = DefaultConstants.DefaultColorEnd;
		protected ColorScaling				colorScaling = DefaultConstants.DefaultColorScaling;
		protected bool						grayModel = DefaultConstants.DefaultColorGrayscale;
		/// <summary>
		/// Starts at the largest possible RGB distance, 255 * sqrt(3), which truncates to 441.
		/// CalculateDistance replaces it with the real distance between colorStart and colorEnd.
		/// </summary>
		protected int						colorDistance = (int) (255 * System.Math.Sqrt(3));
		protected bool						staleDistance = true;
		protected bool						rotatePalette = true;
		protected byte						alphaValue = 200;
		protected bool						colorByRow = false;
		protected bool						wireframe = false;

		#region Constructors
		/// <summary> Default constructor.
		/// </summary>
		public SimpleColorModel()
		{
			// Only this constructor works out the distance at once. The others leave staleDistance
			// true, so LinearColorModel works it out on first use.
			this.CalculateDistance();
		}

		/// <summary> Sets up the color model as a 'wireframe' model.
		/// </summary>
		public SimpleColorModel(bool wireframe) 
		{
			// The argument is ignored; every call through this constructor sets wireframe to true.
			this.wireframe = true;
		}

		/// <summary>
		/// Constructor specifying the starting and ending colors of the color model,
		/// along with the alpha value (transparency) of the colors.
		/// </summary>
		/// <param name="colorStart">The starting color of the color model</param>
		/// <param name="colorEnd">The ending color of the color model</param>
		/// <param name="alpha">The alpha value (transparency) of the models colors</param>
		public SimpleColorModel(Color colorStart, Color colorEnd, byte alpha) 
		{		
			// The distance is not worked out here. staleDistance stays true, so it is computed on
			// first use once these colors are stored.
			this.colorStart = colorStart;
			this.colorEnd = colorEnd;			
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
		public virtual Color GetOutlineColor( int row, int column, double datavalue ) 
		{
			// The outline is always black. Only its alpha comes from the model.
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
		public virtual Color GetFillColor( int row, int column, double dataValue ) 
		{
			// A wireframe model fills with Transparent so only outlines show. Otherwise the fill
			// is opaque white and alphaValue is not applied.
			if (this.wireframe)
				return Color.Transparent;
			else
				return Color.White;
		}

		/// <summary>
		/// Returns the correct fill pattern to use for a given data point (as represented by
		/// its row, column and data values).
		/// </summary>
		/// <param name="row">The row of the data point</param>
		/// <param name="column">The column of the data point</param>
		/// <param name="dataValue">The data value of the data point</param>
		/// <returns>The fill pattern for the data point</returns>
		public virtual int GetFillPattern( int row, int column, double dataValue ) 
		{
			return 1;
		}

		/// <summary>
		/// Sets the data for this color model. This allows the color model to create special instance
		/// variables for use in color modeling. This also triggers the recomputation of any cached
		/// data that the color model has.
		/// </summary>
		public void SetData(IChartData dat) 
		{			
			this.data = dat;
			// Whatever a subclass caches in InitializeColors is rebuilt from the new data each
			// time data is set. A subclass that reads data must not be asked for colors before
			// this call.
			this.InitializeColors();
		}

		/// <summary>
		/// Returns the data that this color model is operating on.
		/// </summary>
		/// <returns>An IChartData compliant data object</returns>
		public IChartData GetData() 
		{			
			return this.data;
		}

		/// <summary>
		/// Sets the palette this color model uses. A null palette means that no palette is given.
		/// </summary>
		/// <param name="palette">The palette colors</param>
		public void SetPalette(Color[] palette) 
		{			
			this.palette = palette;
			// A null palette clears paletteGiven, so LinearColorModel falls back to blending
			// colorStart and colorEnd.
			this.paletteGiven = (this.palette != null);
		}
		
		/// <summary>
		/// Returns the palette this color model is using.
		/// </summary>
		/// <returns>The palette colors</returns>
		public Color[] GetPalette() 
		{			
			return this.palette;
		}

		/// <summary>
		/// Returns the color model's alpha value
		/// </summary>
		/// <returns>The color model's alpha value (byte)</returns>
		public byte GetAlpha() 
		{			
			return this.alphaValue;
		}

		/// <summary>
		/// Returns the color model's starting color.
		/// </summary>
		/// <returns>The starting color of the color model</returns>
		public Color GetStartColor() 
		{
			return this.colorStart;
		}

		/// <summary>
		/// Returns the color model's ending color.
		/// </summary>
		/// <returns>The ending color of the color model</returns>
		public Color GetEndColor() 
		{
			return this.colorEnd;
		}

		/// <summary>
		/// Returns the color model's color scaling variable.
		/// </summary>
		/// <returns>The ColorScaling object of the color model</returns>
		public ColorScaling GetColorScaling() 
		{	
			return this.colorScaling;
		}

		/// <summary>
		/// Sets the color model's color scaling variable.
		/// </summary>
		/// <param name="scaling">The new color scaling variable</param>
		public void SetColorScaling(ColorScaling scaling) 
		{	
			this.colorScaling = scaling;
		}

		/// <summary>
		/// Method called where the color model resets any instance variables
		/// necessary for storing internal state while fetcting outline and fill colors.
		/// This allows for a stateless model to 'reset' itself to a default state prior
		/// to being allowed to regenerate the state of the color model. This is commonly
		/// used in cases like non-destructive detection.
		/// </summary>
		public virtual void ResetColorModel() {	}


		/// <summary>
		/// Initializes all color computations internal to the a subclass.
		/// Often subclass will cache certain values to be used when providing outline and fill colors
		/// during the Paint pass. By initializing this data prior to the paint pass, the paint pass
		/// will run a much more efficiently. Some color models require data prior to caching values this
		/// is especially true for color models that are generated based on the actual data of the chart
		/// being painted - see the RandomColorModel for an example.
		/// </summary>
		protected virtual void InitializeColors() { }


		/// <summary>
		/// Sets the color models colorByRow variable. 
		/// </summary>
		/// <param name="byRow">If true, the color model should apply color by row, otherwise, the model should assume it is applying color by column</param>
		public virtual void SetColorByRow(bool byRow) 
		{
			this.colorByRow = byRow;
		}


		/// <summary>
		/// Returns the color model's colorByRow value
		/// </summary>
		/// <returns>Returns the colorByRow value (boolean)</returns>
		public virtual bool GetColorByRow() 
		{
			return this.colorByRow;
		}


		/// <summary>
		/// Sets the color models grayModel variable. 
		/// </summary>
		/// <param name="gray">If true, the color model should produce colors that are in Grayscale, otherwise, the model should return colors that are not in grayscale</param>
		public virtual void SetGrayscale(bool gray) 
		{
			this.grayModel = gray;
		}


		/// <summary>
		/// Returns the color model's grayscale value
		/// </summary>
		/// <returns>Returns grayscale value (boolean)</returns>
		public virtual bool GetGrayscale() 
		{
			return this.grayModel;
		}


		/// <summary>
		/// Auxillary function which determines the 'distance' between the colorStart and colorEnd. This distance
		/// value is then cached locally to improve performance and sets the stale distance flag back to false.
		/// </summary>
		protected void CalculateDistance() 
		{
			// This is the Euclidean distance in RGB space, floored. For example, black to white
			// gives sqrt(3 * 255 * 255) = 441.67, which floors to 441. Equal colors give 0, and
			// callers must guard against dividing by that.
			this.colorDistance = (int) System.Math.Floor(System.Math.Sqrt(
				(this.colorEnd.R - this.colorStart.R) * (this.colorEnd.R - this.colorStart.R) +
				(this.colorEnd.G - this.colorStart.G) * (this.colorEnd.G - this.colorStart.G) +
				(this.colorEnd.B - this.colorStart.B) * (this.colorEnd.B - this.colorStart.B)));
			// The start and end colors are only set in constructors, so once computed the cached
			// distance stays valid.
			this.staleDistance = false;
		}

		/// <summary>
		/// Uses the default color scaling of the model and the itemNumber of the item to scale
		/// the item's color accordingly.
		/// scaleFactor is a constant shade (or darkness) applied when scaling a color. 
		/// </summary>
		/// <param name="color">The color to be scaled</param>
		/// <returns>The newly scaled color</returns>
		protected Color ScaleColor(Color color, int itemNumber, int totalCount) 
		{
			if (this.colorScaling == ColorScaling.None) 
			{
				return color;
			} 
			else 
			{
				// The scale grows with the item's position, from 0 up to just under scaleFactor.
				// For example, item 3 of 6 gives 3 / 6 * 0.7 = 0.35. A totalCount of 0 makes this
				// division infinite or NaN.
				double scaleAmount = (double) itemNumber / (double) totalCount * scaleFactor;
				Color scaledColor = color;
				switch (this.colorScaling) 
				{
					case ColorScaling.Lighter:
						scaledColor = MiscFunctions.LightenColor(color, scaleAmount);
						break;
					case ColorScaling.Darker:
						scaledColor = MiscFunctions.DarkenColor(color, scaleAmount);
						break;
					case ColorScaling.LightDark:
						// Even items get a scale of 0, so they stay unchanged. Odd items are
						// darkened by 2 / totalCount * 0.7 whatever their position, which gives
						// alternating bands.
						if (itemNumber % 2 == 0) 
						{
							scaleAmount = (0D / (double) totalCount) * scaleFactor;
							scaledColor = MiscFunctions.LightenColor(color, scaleAmount);
						} 
						else 
						{
							scaleAmount = (2D / (double) totalCount) * scaleFactor;
							scaledColor = MiscFunctions.DarkenColor(color, scaleAmount);
						}
						break;
					default:
						break;
				}
				return scaledColor;
			}
		}

		/// <summary>
		/// Returns a grayscale'd version of the specified color.
		/// </summary>
		/// <param name="color">The original color.</param>
		/// <returns>A grayscale'd from of the specified color.</returns>
		protected Color GetGrayscaleColor(Color color) 
		{
			// An unweighted mean of the three channels, truncated by integer division, with alpha
			// kept as it was. For example, (200, 100, 50) becomes 116 on every channel.
			int grayValue = (color.R + color.G + color.B) / 3;
			return Color.FromArgb(color.A, grayValue, grayValue, grayValue);
		}

		/// <summary>
		/// Used by subclasses to set the wireframe attribute. 
		/// </summary>
		/// <param name="wire"></param>
		protected void SetWireframe( bool wire ) 
		{
			this.wireframe = wire;
		}

		/// <summary>
		/// Used by subclasses to get the wireframe attribute.
		/// </summary>
		/// <returns>Whether this color model is a default, wireframe based model</returns>
		protected bool GetWireframe() 
		{
			return this.wireframe;
		}	
		#endregion //Methods

		#region Constants
		/// <summary>
		/// This is the largest shade fraction ScaleColor can reach.
		/// </summary>
		protected static double scaleFactor = 0.7;
		#endregion //Constants
	}
}
