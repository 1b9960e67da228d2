using System;
using Infragistics.Win.UltraWinEditors;

namespace Infragistics.Win.UltraWinEditors.UltraWinCalc
{
	/// <summary>
	/// UIElement used to display the buttons inside the calculator.
	/// </summary>
	public class CalculatorButtonUIElement : Infragistics.Win.ButtonUIElement
	{
		/// <summary>
		/// Initializes a new instance of the <see cref="CalculatorButtonUIElement"/> class.
		/// </summary>
		/// <param name="parent">The parent UIElement</param>
		/// <param name="context">The context for this element.</param>
		public CalculatorButtonUIElement( Infragistics.Win.UIElement parent, CalculatorButton context ) : base( parent )
		{
			// The element keeps no button of its own; everything it draws and clicks is read back
			// from PrimaryContext through the Button property.
			this.PrimaryContext = context;
		}

		/// <summary>
		/// Initializes the element.
		/// </summary>
		/// <param name="context">The context to be used for the element.</param>
		internal void Initialize( CalculatorButton context )
		{
			// Lets an existing element be reused for another button by swapping only its context,
			// without creating a new element.
			this.PrimaryContext = context;
		}

		private CalculatorButton Button
		{
			get
			{
				// Null when the context is not a CalculatorButton; the members below dereference
				// it without a check.
				return this.PrimaryContext as CalculatorButton;
			}
		}

		internal UltraCalculator UltraCalculator
		{
			get
			{
				// Null when the element is not hosted on an UltraCalculator, and OnClick would
				// then throw.
				return this.Control as UltraCalculator;
			}
		}

		/// <summary>
		/// Initializes the appearance based on the changes to the UIElement.
		/// </summary>
		/// <param name="appearance">Passed by ref an uninitialized AppearanceData to be filled in.</param>
		/// <param name="requestedProps">Flags indicating which properties are requested</param>
		protected override void InitAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			// Hot-tracking values are resolved first so they take precedence, and the normal
			// appearance then fills only the properties still left in requestedProps.
			if ( this.IsMouseOver )
			{
				this.Button.ResolveHotTrackingAppearance( this, ref appearance, ref requestedProps );
			}
			this.Button.ResolveAppearance( this, ref appearance, ref requestedProps );
		}

		/// <summary>
		/// Called when the element is clicked by the left mouse button.
		/// </summary>
		protected override void OnClick()
		{
			// The leftButtonDown check keeps other mouse buttons from firing the calculator
			// action, and a hidden button never acts even if it is hit.
			if ( this.Button.Visible && this.leftButtonDown )
			{
				this.UltraCalculator.OnCalcButtonClick( this.Button );
			}
		}

		/// <summary>
		/// Positions child elements and allows derived classes to add child elements.
		/// </summary>
		protected override void PositionChildElements()
		{
			// The text is copied from the button on every layout pass, so a change to the button's
			// Text shows at the next positioning.
			this.Text = Button.Text;
			base.PositionChildElements();
		}

		#region Base Overrides

		/// <summary>
		/// Returns true if the button style indicates that we should respond to mouse moves.
		/// </summary>
		protected override bool IsButtonStyleMouseActive 
		{ 
			get
			{
				// Always true, so every calculator button responds to mouse moves and hot tracks
				// regardless of its button style.
				return true;
			}
		}

		/// <summary>
		/// Indicates whether the element is visible.
		/// </summary>
		public override bool IsElementDrawn
		{
			get
			{
				// A hidden button is not painted.
				return this.Button.Visible;
			}
		}

        /// <summary>
        /// Draws the element with themes.
        /// </summary>
        protected override bool DrawTheme(ref UIElementDrawParams drawParams)
        {
            // Theming is skipped if either the hosting control or its parent has themes turned
            // off; returning false means the element is drawn without themes.
            UltraControlBase ultraControl = this.Control as UltraControlBase;
            if (ultraControl != null && ultraControl.SupportThemes == false)
                return false;
            // Assumes this.Control has a parent here; a control without one would throw at this
            // line.
            ultraControl = this.Control.Parent as UltraControlBase;
            if (ultraControl != null && ultraControl.SupportThemes == false)
                return false;

            return base.DrawTheme(ref drawParams);
        }

		#endregion //Base Overrides

	}
}
