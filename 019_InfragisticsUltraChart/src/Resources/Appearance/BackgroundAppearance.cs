using System;
using System.Drawing;
using System.ComponentModel;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Editor;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Summary description for BackgroundAppearance.
	/// </summary>
	public class BackgroundAppearance : ChartAppearance
	{
		#region Member Variables
		/// <summary>
		/// The background color of the component
		/// </summary>
		private Color					backColor = DefaultConstants.DefaultTitleLayerBackgroundColor;

		/// <summary>
		/// The background image for the chart
		/// </summary>
		private string					backImagePath = "";

		/// <summary>
		/// Indicates whether the background image is tiled
		/// </summary>
		private bool					backImageTile = false;
		#endregion

		#region Constructor
		/// <summary>
		/// Default Constructor
		/// </summary>
		public BackgroundAppearance()
		{
		}

		/// <summary>
		/// Constructor used to initialize data for contained object
		/// </summary>
		/// <param name="component"></param>
		public BackgroundAppearance( IChartComponent component ) : base( component )
		{ 
		}
		#endregion

		#region Public Attributes
		/// <summary>
		/// The color of the chart background
		/// </summary>
		[LocalizedDescription("SR_33")]
		[NotifyParentProperty(true)]
		public System.Drawing.Color Color
		{
			get 
			{ 
				return this.backColor; 
			}
			set
			{
				this.backColor = value;
				// Redraws without a layout pass, since a background colour does not change
				// geometry.
				UpdateAll( false, true);
			}
		}

		/// <summary>
		/// Determines if the Color needs to be serialized
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeColor() 
		{ 
			// The background default is shared with the title layer background colour.
			return this.Color != DefaultConstants.DefaultTitleLayerBackgroundColor; 
		}

		/// <summary>
		/// Resets the Color property
		/// </summary>
		public void ResetColor()
		{
			this.Color = DefaultConstants.DefaultTitleLayerBackgroundColor; 
		}
		
		
		/// <summary>
		/// The path of the chart background image
		/// </summary>
		[LocalizedDescription("SR_34")]
		[LocalizedCategory("SR_32")]
		public String BackImagePath
		{
			// The path and tiling flag have no ShouldSerialize or Reset methods, so the designer's
			// default handling applies to them.
			get 
			{ 
				return this.backImagePath; 
			}
			set
			{
				this.backImagePath = value;
				// The path is stored exactly as given; an empty string means no image path has
				// been set.
				UpdateAll( false, true);
			}
		}

		/// <summary>
		/// Should the background image be tiled to fill the background of
		/// the chart
		/// </summary>
		[LocalizedCategory("SR_32")]
		[LocalizedDescription("SR_35")]
		public bool BackgroundImageTile
		{
			get
			{
				return this.backImageTile;
			}
			set
			{
				this.backImageTile = value;
				UpdateAll( false, true);
			}
		}
		#endregion 
	}
}
