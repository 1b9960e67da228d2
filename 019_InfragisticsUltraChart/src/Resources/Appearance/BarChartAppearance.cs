using System.ComponentModel;

using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Editor;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Summary description for BarChartAppearance.
	/// </summary>
	public class BarChartAppearance : ChartTypeAppearance
	{
		#region Member Variables
		/// <summary>
		/// Indicates the spacing between adjacent bars
		/// </summary>
		private int						bar_spacing = DefaultConstants.DefaultBarColumnInterSpacing;

		/// <summary>
		/// The amount of space to be left between the bars of multiple series
		/// </summary>
		private int						series_spacing = DefaultConstants.DefaultBarColumnSeriesSpacing;
		#endregion 

		#region Constructors
		/// <summary>
		/// Default Constructor
		/// </summary>
		public BarChartAppearance()
		{
		}

		/// <summary>
		/// Constructor used to initialize data for contained object
		/// </summary>
		/// <param name="component"></param>
		public BarChartAppearance( IChartComponent component ) : base( component )
		{
		}
		#endregion

		#region Public Attributes
		/// <summary>
		/// The space that is inbetween the bars in a bar chart
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_36")]
		public int BarSpacing
		{
			get
			{
				return this.bar_spacing;
			}

			set
			{
				// The validation call names the field rather than the property, so any error
				// message reported by ValidatePropertyInt shows "bar_spacing".
				ValidatePropertyInt("bar_spacing", value, 0, DefaultConstants.DefaultBarColumnInterSpacingMax);
				this.bar_spacing = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property BarSpacing should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeBarSpacing()
		{
			return this.bar_spacing != DefaultConstants.DefaultBarColumnInterSpacing;
		}

		/// <summary>
		/// Resets the BarSpacing property
		/// </summary>
		public void ResetBarSpacing()
		{
			// This assigns the field directly, so no redraw is triggered until some other change
			// causes one.
			this.bar_spacing = DefaultConstants.DefaultBarColumnInterSpacing;
		}

		/// <summary>
		/// The space that is left between the bars of multiple series
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_37")]
		public int SeriesSpacing
		{
			get
			{
				return this.series_spacing;
			}

			set
			{
				// The limit for series spacing is separate from the limit for bar spacing.
				ValidatePropertyInt("SeriesSpacing", value, 0, DefaultConstants.DefaultBarColumnSeriesSpacingMax);
				this.series_spacing = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property SeriesSpacing should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeSeriesSpacing()
		{
			return this.series_spacing != DefaultConstants.DefaultBarColumnSeriesSpacing;
		}

		/// <summary>
		/// Resets the SeriesSpacing property
		/// </summary>
		public void ResetSeriesSpacing()
		{
			// This reset goes through the setter, which validates the value and redraws, unlike
			// ResetBarSpacing.
			this.SeriesSpacing = DefaultConstants.DefaultBarColumnSeriesSpacing;
		}

		/// <summary>
		/// Determines if one of the properties warrants serialization
		/// </summary>
		/// <returns></returns>
		[EditorBrowsable( EditorBrowsableState.Never )]
		public bool ShouldSerialize()
		{
			return ShouldSerializeBarSpacing()
				|| ShouldSerializeSeriesSpacing();
		}
		#endregion
	}
}
