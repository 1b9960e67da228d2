using System.ComponentModel;

using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Editor;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Summary description for BarChart3DAppearance.
	/// </summary>
	public class BarChart3DAppearance : ChartTypeAppearance
	{
		#region Member Variables
		/// <summary>
		/// the spacing between columns in a bar chart
		/// </summary>
		private int bar_spacing = DefaultConstants.DefaultBarColumnInterSpacing;
		#endregion

		#region Constructors
		/// <summary>
		/// Default Constructor
		/// </summary>
		public BarChart3DAppearance()
		{
		}

		/// <summary>
		/// Constructor used to initialize data for contained object
		/// </summary>
		/// <param name="component"></param>
		public BarChart3DAppearance( IChartComponent component ) : base( component )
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
				// Values outside the range from 0 to the inter-spacing maximum are rejected before
				// the field is written, so an invalid value never reaches it.
				ValidatePropertyInt("BarSpacing", value, 0, DefaultConstants.DefaultBarColumnInterSpacingMax);
				this.bar_spacing = value;
				// A change in spacing only needs a redraw, with no layout pass.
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
			// The reset passes through the validating setter, so the default must lie within the
			// allowed range.
			this.BarSpacing = DefaultConstants.DefaultBarColumnInterSpacing;
		}


		/// <summary>
		/// Determines if one of the properties warrants serialization
		/// </summary>
		/// <returns></returns>
		[EditorBrowsable( EditorBrowsableState.Never )]
		public bool ShouldSerialize()
		{
			return ShouldSerializeBarSpacing();
		}
		#endregion
	}
}
