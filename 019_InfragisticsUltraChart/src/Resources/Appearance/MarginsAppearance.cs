#region Using directives

using Infragistics.UltraChart.Shared.Styles;
using System.ComponentModel;

#endregion


namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// The MarginsAppearance class holds information concerning the white space around certain elements on a chart.
	/// </summary>
	public class MarginsAppearance : AppearanceHelper
	{
		/// <summary>
		/// Backing store shared by the Top, Left, Right and Bottom properties. Each of these reads
		/// and writes one field of it.
		/// </summary>
		Infragistics.UltraChart.Shared.Styles.Margins margins;

		/// <summary>
		/// Constructor for a MarginsAppearance.
		/// </summary>
		public MarginsAppearance() 
		{
			// A standalone instance starts with all four sides at zero and has no parent to
			// notify.
			this.margins = new Infragistics.UltraChart.Shared.Styles.Margins( 0, 0, 0, 0 );
		}

		/// <summary>
		/// Constructor for a MarginsAppearance.
		/// </summary>
		internal MarginsAppearance(ChartAppearance parent, string property, Infragistics.UltraChart.Shared.Styles.Margins margins) : base (parent, property)
		{
			// Copies the given margins, so a caller's Margins object, such as a shared default, is
			// never modified through this appearance.
			this.margins = new Infragistics.UltraChart.Shared.Styles.Margins( margins );
		}

		/// <summary>
		/// Gets the margins for this appearance.  Internal use only.
		/// </summary>
		internal Infragistics.UltraChart.Shared.Styles.Margins GetMargins()
		{
			// Returns the live object, not a copy. Changes made through it skip range checks and
			// parent notification.
			return this.margins;
		}

		/// <summary>
		/// Gets or sets the Top margin in pixels.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_95")]
		public int Top
		{
			get{ return this.margins.Top; }
			set
			{ 
				// Each side is validated against 0 to DefaultMarginsMax before it is stored.
				ValidatePropertyInt("Top", value, 0, DefaultConstants.DefaultMarginsMax);
				this.margins.Top = value;
				// Notifies the owning appearance, which has the chart redraw.
				UpdateParentProperty();
			}
		}
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeTop()
		{
			return this.margins.Top != DefaultConstants.DefaultTitleMargins.Top;
		}
		/// <summary>
		/// Resets the top to be the default value.
		/// </summary>
		public void ResetTop()
		{
			this.Top = DefaultConstants.DefaultTitleMargins.Top;
		}

		/// <summary>
		/// Gets or sets the left margin in pixels.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_96")]
		public int Left
		{
			get{ return this.margins.Left; }
			set
			{ 
				ValidatePropertyInt("Left", value, 0, DefaultConstants.DefaultMarginsMax);
				this.margins.Left = value;
				UpdateParentProperty();
			}
		}
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeLeft()
		{
			return this.margins.Left != DefaultConstants.DefaultTitleMargins.Left;
		}
		/// <summary>
		/// Resets the left to be the default value.
		/// </summary>
		public void ResetLeft()
		{
			this.Left = DefaultConstants.DefaultTitleMargins.Left;
		}

		/// <summary>
		/// Gets or sets the right margin in pixels.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_97")]
		public int Right
		{
			get{ return this.margins.Right; }
			set
			{ 
				ValidatePropertyInt("Right", value, 0, DefaultConstants.DefaultMarginsMax);
				this.margins.Right = value;
				UpdateParentProperty();
			}
		}
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeRight()
		{
			return this.margins.Right != DefaultConstants.DefaultTitleMargins.Right;
		}
		/// <summary>
		/// Resets the right to be the default value.
		/// </summary>
		public void ResetRight()
		{
			this.Right = DefaultConstants.DefaultTitleMargins.Right;
		}

		/// <summary>
		/// Gets or sets the bottom margin in pixels.
		/// </summary>
		[NotifyParentProperty(true)]
		[LocalizedDescription("SR_98")]
		public int Bottom
		{
			get{ return this.margins.Bottom; }
			set
			{ 
				ValidatePropertyInt("Bottom", value, 0, DefaultConstants.DefaultMarginsMax);
				this.margins.Bottom = value;
				UpdateParentProperty();
			}
		}
		/// <summary>
		/// Returns false if the property should not be serialized.
		/// </summary>
		protected bool ShouldSerializeBottom()
		{
			return this.margins.Bottom != DefaultConstants.DefaultTitleMargins.Bottom;
		}
		/// <summary>
		/// Resets the bottom to be the default value.
		/// </summary>
		public void ResetBottom()
		{
			this.Bottom = DefaultConstants.DefaultTitleMargins.Bottom;
		}

		public override string ToString()
		{
			// The order is Top, Left, Right, Bottom. For example, Top 5, Left 10, Right 10 and
			// Bottom 5 give "(5 10 10 5)".
			return "(" + this.margins.Top + " " + this.margins.Left + " " + this.margins.Right + " " + this.margins.Bottom + ")";
		}
	}
}
