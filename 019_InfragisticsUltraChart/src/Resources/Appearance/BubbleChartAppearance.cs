using System.ComponentModel;

using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Editor;

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Summary description for BubbleChartAppearance.
	/// </summary>
	public class BubbleChartAppearance : ChartTypeAppearance
	{
		#region Member Variables
		/// <summary>
		/// Indicates the column to use to determine the bubbles X position
		/// </summary>
		private int							columnX = DefaultConstants.DefaultBubbleChartColumnX;

		/// <summary>
		/// Indicates the column to use to determine the bubbles Y position
		/// </summary>
		private int							columnY = DefaultConstants.DefaultBubbleChartColumnY;

		/// <summary>
		/// Indicates the column to use to determine the size of a bubble
		/// </summary>
		private int							columnZ = DefaultConstants.DefaultBubbleChartColumnZ;

		/// <summary>
		/// Indicates the column to use when trying to determine the color
		/// of a bubble through color cueing
		/// </summary>
		private int							columnColorCue = DefaultConstants.DefaultBubbleChartColorCueColumn;

		/// <summary>
		/// indicates which Bubble shape should be used to render bubbles
		/// </summary>
		private BubbleShape					bblShape = DefaultConstants.DefaultBubbleDefaultBubbleShape;
		#endregion 

		#region Constructor
		/// <summary>
		/// Default Constructor
		/// </summary>
		public BubbleChartAppearance()
		{
		}

		/// <summary>
		/// Constructor used to initialize data for contained object
		/// </summary>
		/// <param name="component"></param>
		public BubbleChartAppearance( IChartComponent component ) : base( component )
		{
		}
		#endregion

		#region Public Attributes
		#region ColorCueColumn Property
		/// <summary>
		/// Indicates the column to use to color cue the bubbles
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_44")]
		public int ColorCueColumn
		{
			get
			{
				return this.columnColorCue;
			}
			set
			{
				// No range check is made here, unlike ColumnX, ColumnY and ColumnZ, so any
				// integer, negative ones included, is accepted.
				this.columnColorCue = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property ColorCueColumn should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeColorCueColumn()
		{
			return this.columnColorCue != DefaultConstants.DefaultBubbleChartColorCueColumn;
		}

		/// <summary>
		/// Resets the ColorCueColumn property
		/// </summary>
		public void ResetColorCueColumn()
		{
			this.ColorCueColumn = DefaultConstants.DefaultBubbleChartColorCueColumn;
		}
		#endregion // ColorCueColumn Property

		#region ColumnX Property
		/// <summary>
		/// Indicates the column to use to determine the bubbles X position
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_40")]
		public int ColumnX
		{
			get
			{
				return this.columnX;
			}
			set
			{
				// The column index is checked against the range from 0 to DefaultColumnIndexMax;
				// nothing checks it against the columns the data actually has.
				ValidatePropertyInt("ColumnX", value, 0, DefaultConstants.DefaultColumnIndexMax);
				// The X, Y and Z columns are never checked against each other, so two of them may
				// point at the same column.
				this.columnX = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property ColumnX should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeColumnX()
		{
			return this.columnX != DefaultConstants.DefaultBubbleChartColumnX;
		}

		/// <summary>
		/// Resets the ColumnX property
		/// </summary>
		public void ResetColumnX()
		{
			// The reset goes through the setter, so it is validated and triggers a redraw.
			this.ColumnX = DefaultConstants.DefaultBubbleChartColumnX;
		}
		#endregion // ColumnX Property

		#region ColumnY Property
		/// <summary>
		/// Indicates the column to use to determine the bubble's Y position
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_41")]
		public int ColumnY
		{
			get
			{
				return this.columnY;
			}
			set
			{
				ValidatePropertyInt("ColumnY", value, 0, DefaultConstants.DefaultColumnIndexMax);
				this.columnY = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property ColumnY should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeColumnY()
		{
			return this.columnY != DefaultConstants.DefaultBubbleChartColumnY;
		}

		/// <summary>
		/// Resets the ColumnY property
		/// </summary>
		public void ResetColumnY()
		{
			this.ColumnY = DefaultConstants.DefaultBubbleChartColumnY;
		}
		#endregion // ColumnY Property

		#region ColumnZ Property
		/// <summary>
		/// Determines which column will be used to determine
		/// the size of the bubbles
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_45")]
		public int ColumnZ
		{
			get
			{
				return this.columnZ;
			}
			set
			{
				ValidatePropertyInt("ColumnZ", value, 0, DefaultConstants.DefaultColumnIndexMax);
				this.columnZ = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property ColumnZ should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeColumnZ()
		{
			return this.columnZ != DefaultConstants.DefaultBubbleChartColumnZ;
		}

		/// <summary>
		/// Resets the ColumnZ property
		/// </summary>
		public void ResetColumnZ()
		{
			this.ColumnZ = DefaultConstants.DefaultBubbleChartColumnZ;
		}
		#endregion // ColumnZ Property
		
		#region BubbleShape Property
		/// <summary>
		/// Indicates the bubble shape to use for rendering
		/// </summary>
		public BubbleShape BubbleShape
		{
			// This property has no LocalizedDescription or NotifyParentProperty attribute, unlike
			// the column properties.
			get
			{
				return this.bblShape;
			}
			set
			{
				this.bblShape = value;
				UpdateAll( false, true );
			}
		}

		/// <summary>
		/// Determines if the property BubbleShape should be persisted
		/// </summary>
		/// <returns>bool</returns>
		protected bool ShouldSerializeBubbleShape()
		{
			return this.bblShape != DefaultConstants.DefaultBubbleDefaultBubbleShape;
		}

		/// <summary>
		/// Resets the BubbleShape property
		/// </summary>
		public void ResetBubbleShape()
		{
			this.BubbleShape = DefaultConstants.DefaultBubbleDefaultBubbleShape;
		}
		#endregion // BubbleShape Property

		/// <summary>
		/// Determines if one of the properties warrants serialization
		/// </summary>
		/// <returns></returns>
		[EditorBrowsable( EditorBrowsableState.Never )]
		public bool ShouldSerialize()
		{
			// This is true when any bubble setting differs from its default.
			return ShouldSerializeBubbleShape()
				|| ShouldSerializeColorCueColumn()
				|| ShouldSerializeColumnX()
				|| ShouldSerializeColumnY()
				|| ShouldSerializeColumnZ();
		}
		#endregion
	}
}
