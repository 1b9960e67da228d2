using System.Drawing;
using System.ComponentModel;

using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Editor;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Summary description for CandleChartAppearance.
	/// </summary>
	public class CandleChartAppearance : ChartTypeAppearance
	{
		#region Member Variables
		/// <summary>
		/// Color to use for positive range components of the candles
		/// </summary>
		private System.Drawing.Color		positiverangecolor = 
			DefaultConstants.DefaultCandlePositiveRangeColor;

		/// <summary>
		/// Color to use for negative range components of the candles
		/// </summary>
		private System.Drawing.Color		negativerangecolor = 
			DefaultConstants.DefaultCandleNegativeRangeColor;

		/// <summary>
		/// Color to use for the line within the ranges
		/// </summary>
		private System.Drawing.Color		candlelinecolor = 
			DefaultConstants.DefaultCandleLineColor;

		/// <summary>
		/// The Color to use for the volume bar of the candle
		/// </summary>
		private System.Drawing.Color		volumeBarColor = 
			DefaultConstants.DefaultCandleVolumeBarColor;

		/// <summary>
		/// Line thickness to use for the lines within the ranges
		/// </summary>
		private int							candlelinethickness = 
			DefaultConstants.DefaultCandleLineThickness;

		/// <summary>
		/// Indicates whether or not the volume bar should be shown
		/// </summary>
		private bool						showvolume = DefaultConstants.DefaultCandleShowVolume;

		/// <summary>
		/// Indicates whether or not open and close lines should be shown
		/// </summary>
		private bool						showopenclose = DefaultConstants.DefaultCandleOpenClose;

		/// <summary>
		/// Indicates whether or not to show high and low lines
		/// </summary>
		private bool						showhighlow = DefaultConstants.DefaultCandleHighLow;

		/// <summary>
		/// Indicates how many cells to skip to get to the data for the next candle
		/// </summary>
		private int							skipn = DefaultConstants.DefaultCandleSkipN;
		#endregion 
		#region Constructors
		/// <summary>
		/// Default Constructor
		/// </summary>
		public CandleChartAppearance()
		{
		}

		/// <summary>
		/// Constructor used to initialize data for contained object
		/// </summary>
		public CandleChartAppearance( IChartComponent component ) : base( component )
		{
		}
		#endregion

		#region Public Attributes
		#region PositiveRangeColor Property
		/// <summary>
		/// Color to use for the positive range of the chart
		/// </summary>
		[LocalizedDescription("SR_46")]
		[NotifyParentProperty(true)]
		public System.Drawing.Color PositiveRangeColor
		{
			get
			{
				return this.positiverangecolor;
			}
			set
			{
				this.positiverangecolor = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property PositiveRangeColor should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializePositiveRangeColor()
		{
			return this.positiverangecolor != DefaultConstants.DefaultCandlePositiveRangeColor;
		}

		/// <summary>
		/// Resets the PositiveRangeColor property
		/// </summary>
		public void ResetPositiveRangeColor()
		{
			this.PositiveRangeColor = DefaultConstants.DefaultCandlePositiveRangeColor;
		}
		#endregion // PositiveRangeColor Property

		#region NegativeRangeColor Property
		/// <summary>
		/// Color to use for the negative range of the chart
		/// </summary>
		[LocalizedDescription("SR_47")]
		[NotifyParentProperty(true)]
		public System.Drawing.Color NegativeRangeColor
		{
			get
			{
				return this.negativerangecolor;
			}
			set
			{
				this.negativerangecolor = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property NegativeRangeColor should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeNegativeRangeColor()
		{
			return this.negativerangecolor != DefaultConstants.DefaultCandleNegativeRangeColor;
		}

		/// <summary>
		/// Resets the NegativeRangeColor property
		/// </summary>
		public void ResetNegativeRangeColor()
		{
			this.NegativeRangeColor = DefaultConstants.DefaultCandleNegativeRangeColor;
		}
		#endregion // NegativeRangeColor Property
		
		#region WickColor Property
		/// <summary>
		/// Color to use for the center wick of the candle
		/// </summary>
		[LocalizedDescription("SR_48")]
		[NotifyParentProperty(true)]
		public System.Drawing.Color WickColor
		{
			get
			{
				return this.candlelinecolor;
			}
			set
			{
				this.candlelinecolor = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property WickColor should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeWickColor()
		{
			return this.candlelinecolor != DefaultConstants.DefaultCandleLineColor;
		}

		/// <summary>
		/// Resets the WickColor property
		/// </summary>
		public void ResetWickColor()
		{
			this.WickColor = DefaultConstants.DefaultCandleLineColor;
		}
		#endregion //WickColor Property

		#region VolumeColor Property
		/// <summary>
		/// Color to use for the volume bar of the candle
		/// </summary>
		[LocalizedDescription("SR_48")]
		[NotifyParentProperty(true)]
		public System.Drawing.Color VolumeColor
		{
			get
			{
				return this.volumeBarColor;
			}
			set
			{
				this.volumeBarColor = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property VolumeColor should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeVolumeColor()
		{
			return this.volumeBarColor != DefaultConstants.DefaultCandleVolumeBarColor;
		}

		/// <summary>
		/// Resets the VolumeColor property
		/// </summary>
		public void ResetVolumeColor()
		{
			this.VolumeColor = DefaultConstants.DefaultCandleVolumeBarColor;
		}
		#endregion //VolumeColor Property

		#region WickThickness Property
		/// <summary>
		/// The thickness of the center wick
		/// </summary>
		[NotifyParentProperty(true)]
		[Editor(typeof(LineThicknessEditor), typeof(System.Drawing.Design.UITypeEditor))]
		[LocalizedDescription("SR_49")]
		public int WickThickness
		{
			get
			{
				return this.candlelinethickness;
			}
			set
			{
				// No range check is made here, unlike BorderAppearance.Thickness, even though the
				// same thickness editor is used.
				this.candlelinethickness = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property WickThickness should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeWickThickness()
		{
			return this.candlelinethickness != DefaultConstants.DefaultCandleLineThickness;
		}

		/// <summary>
		/// Resets the WickThickness property
		/// </summary>
		public void ResetWickThickness()
		{
			this.WickThickness = DefaultConstants.DefaultCandleLineThickness;
		}
		#endregion // WickThickness Property

		#region VolumeVisible Property
		/// <summary>
		/// Should the chart show the volume component of the candle data
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_50")]
		public bool VolumeVisible
		{
			get
			{
				return this.showvolume;
			}
			set
			{
				this.showvolume = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property VolumeVisible should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeVolumeVisible()
		{
			return this.showvolume != DefaultConstants.DefaultCandleShowVolume;
		}

		/// <summary>
		/// Resets the VolumeVisible property
		/// </summary>
		public void ResetVolumeVisible()
		{
			this.VolumeVisible = DefaultConstants.DefaultCandleShowVolume;
		}
		#endregion // VolumeVisible Property

		#region HighLowVisible Property
		/// <summary>
		/// Determines if the high and low markers of the candle should be displayed
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_51")]
		public bool HighLowVisible
		{
			get
			{
				return this.showhighlow;
			}
			set
			{
				this.showhighlow = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property HighLowVisible should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeHighLowVisible()
		{
			return this.showhighlow != DefaultConstants.DefaultCandleHighLow;
		}

		/// <summary>
		/// Resets the HighLowVisible property
		/// </summary>
		public void ResetHighLowVisible()
		{
			this.HighLowVisible = DefaultConstants.DefaultCandleHighLow;
		}
		#endregion // HighLowVisible Property

		#region OpenCloseVisible Property
		/// <summary>
		/// Determines if open and close markers should be shown on the chart
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_52")]
		public bool OpenCloseVisible
		{
			get
			{
				return this.showopenclose;
			}
			set
			{
				this.showopenclose = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property OpenCloseVisible should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeOpenCloseVisible()
		{
			return this.showopenclose != DefaultConstants.DefaultCandleOpenClose;
		}

		/// <summary>
		/// Resets the OpenCloseVisible property
		/// </summary>
		public void ResetOpenCloseVisible()
		{
			this.OpenCloseVisible = DefaultConstants.DefaultCandleOpenClose;
		}
		#endregion // OpenCloseVisible Property

		#region SkipN Property
		/// <summary>
		/// indicates the number of cells to skip to get to the next candle.
		/// This number remains the same for all data points.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_53")]
		public int SkipN
		{
			get
			{
				return this.skipn;
			}
			set
			{
				// No validation is done; a SkipN of zero or a negative value is stored as it is
				// given.
				this.skipn = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property SkipN should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeSkipN()
		{
			return this.skipn != DefaultConstants.DefaultCandleSkipN;
		}

		/// <summary>
		/// Resets the SkipN property
		/// </summary>
		public void ResetSkipN()
		{
			this.SkipN = DefaultConstants.DefaultCandleSkipN;
		}
		#endregion // SkipN Property
		
		/// <summary>
		/// Determines if one of the properties warrants serialization
		/// </summary>
		/// <returns></returns>
		[EditorBrowsable( EditorBrowsableState.Never )]
		public bool ShouldSerialize()
		{
			// This is true when any candle setting differs from its default.
			return ShouldSerializeHighLowVisible()
				|| ShouldSerializeNegativeRangeColor()
				|| ShouldSerializeOpenCloseVisible()
				|| ShouldSerializePositiveRangeColor()
				|| ShouldSerializeSkipN()
				|| ShouldSerializeVolumeColor()
				|| ShouldSerializeVolumeVisible()
				|| ShouldSerializeWickColor()
				|| ShouldSerializeWickThickness();
		}
		#endregion
	}	
}
