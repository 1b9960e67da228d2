using Infragistics.Win.UltraWinEditors;

namespace Infragistics.Win.UltraWinEditors.UltraWinCalc
{
	/// <summary>
	/// UIElement used to display the text inside the calculator.
	/// </summary>
	public class CalculatorTextUIElement : Infragistics.Win.TextUIElement
	{
		public CalculatorTextUIElement( Infragistics.Win.UIElement parent, string text ) : base( parent, text )
		{
		}


		#region Base Overrides

		/// <summary>
		/// The display text uses the calculator's edit appearance rather than the button
		/// appearance.
		/// </summary>
		protected override void InitAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			UltraCalculator ultraCalculator = this.UltraCalculator;
			// There is no null check, so this throws if the element is not on an UltraCalculator.
			ultraCalculator.ResolveEditAppearance( ref appearance, ref requestedProps );
		}

		internal UltraCalculator UltraCalculator
		{
			get
			{
				return this.Control as UltraCalculator;
			}
		}

		public override UIElementBorderStyle BorderStyle
		{
			get
			{
				// Always inset, whatever border style the appearance resolves to.
				return UIElementBorderStyle.Inset;
			}
		}


		/// <summary>
		/// Property: Indicates whether to draw the backcolor that the element resolves to ( using the control background
		/// if necessary ).
		/// </summary>
		protected override bool DrawsBackColor
		{
			get
			{
				// Always paints the back colour, so the display area is filled instead of letting
				// the parent show through.
				return true;
			}
		}

		/// <summary>
		/// Draws the element with themes.
		/// </summary>
		protected override bool DrawTheme( ref UIElementDrawParams drawParams )
		{
			bool success = false;

			ThemedEdit.EditState editState = ThemedEdit.EditState.Normal;
			// The edit area is always themed in the Normal state, whether the control has focus or
			// is disabled.
			success = XPThemes.Edit.DrawEditArea(editState, ref drawParams, this.Rect, drawParams.InvalidRect );

			// Text is drawn only when the themed background succeeded; on false the caller falls
			// back to non-themed drawing, which draws the text itself.
			if (success)
			{
				this.DrawForeground( ref drawParams );
			}
			return success;
		}

		/// <summary>
		/// Indicates whether focus rects are drawn if the element supports it.
		/// </summary>
		protected override bool DrawsFocusRect
		{
			get
			{
				UltraCalculator ultraCalculator = this.Control as UltraCalculator;
				// All three conditions must hold, so no focus rect is drawn when the control is
				// missing, unfocused, or has ShowFocus turned off.
				return ultraCalculator != null && ultraCalculator.Focused && ultraCalculator.ShowFocus;
			}
		}
		
		#endregion //Base Overrides
	}
}
