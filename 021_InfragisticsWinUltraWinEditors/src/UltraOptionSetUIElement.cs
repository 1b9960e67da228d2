#region Using directives

using System.Windows.Forms;
using System.Runtime.CompilerServices;

#endregion

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// 	OptionSet control ui element
	/// </summary>
	public class UltraOptionSetUIElement : ControlUIElementBase
	{
        public UltraOptionSetUIElement( UltraOptionSet control )
		: base( control, control )
		{
		}

		/// <summary> 
		/// 	Gets the border style of the OptionSet element. 
		/// </summary> 
		public override Infragistics.Win.UIElementBorderStyle BorderStyle
		{ 
			get
			{ 
				return this.UltraOptionSetControl.BorderStyleResolved;
			} 
		} 

		/// <summary>
		/// 	Called when the child elements should be re-positioned since the rect has changed
		/// 	on the container.
		/// </summary>
		protected override void PositionChildElements()
		{
			// The old children are kept aside and the collection cleared so the existing
			// embeddable element can be pulled out and reused rather than rebuilt.
			UIElementsCollection oldChildren = this.childElementsCollection;
			if ( this.childElementsCollection != null )
				this.childElementsCollection = null;

			// Get the existing element, if possible.
			//
			OptionSetEmbeddableUIElement oldElement = (OptionSetEmbeddableUIElement)
				UIElement.ExtractExistingElement( oldChildren, typeof(OptionSetEmbeddableUIElement), true );

			// Pass in the old element into the GetEmbeddableElement method
			// so that if there is a valid one to be re-used, it can be.
			//
			Infragistics.Win.EmbeddableUIElementBase embeddableElement = 
				this.UltraOptionSetControl.OptionSetEditor.GetEmbeddableElement( this
				, this.UltraOptionSetControl.OwnerInfo,
				this.UltraOptionSetControl, true, true, false, oldElement );

			// Position the element.
			//
			embeddableElement.Rect = this.RectInsideBorders;

			// If not in edit mode already, enter edit mode now. Note that we need to do this
			// after the above call to GetEmbeddableElement since the element needs to call
			// IsInEditMode to determine whether to save current drawing state for potential use
			// by a new embeddable ui element which might be created in the future when calls to
			// GetEmbeddableElement is made.
			//
			if ( !this.UltraOptionSetControl.OptionSetEditor.IsInEditMode )
				this.UltraOptionSetControl.OptionSetEditor.EnterEditMode( embeddableElement );

			// The element is added only after edit mode is entered, so the option set always shows
			// a live editor element.
			this.ChildElements.Add( embeddableElement );
		}

		/// <summary>
		/// 	Called to retrieve the appearance of the OptionSet, including the foreground color; 
		/// 	background color and font.
		/// </summary>
		/// <param name = "appearance"></param>
		/// <param name = "requestedProps"></param>
		protected override void InitAppearance( ref Infragistics.Win.AppearanceData appearance
			, ref Infragistics.Win.AppearancePropFlags requestedProps )
		{
			// Control appearance is resolved first so that its settings take precedence over the
			// defaults filled in by the base call.
			this.UltraOptionSetControl.ResolveAppearance( ref appearance, ref requestedProps );

			base.InitAppearance( ref appearance, ref requestedProps );
		}

		private UltraOptionSet UltraOptionSetControl
		{
			get
			{
				return this.Control as UltraOptionSet;
			}
		}

        /// <summary>
        /// A mouse press puts the editor in edit mode and tells the owner before the element
        /// handles the click.
        /// </summary>
        protected override bool OnPreMouseDown( ref Win.MouseMessageInfo msgInfo )
        {
            OptionSetEmbeddableUIElement embeddable = this.GetDescendant( typeof( OptionSetEmbeddableUIElement ) ) as OptionSetEmbeddableUIElement;
			if ( null != embeddable && ! embeddable.Editor.IsInEditMode )
			{
				embeddable.Editor.EnterEditMode( embeddable );
				embeddable.Owner.OnEnterEditor( embeddable.Editor );
			}

            // False lets normal mouse-down processing go on after edit mode is entered.
            return false;
        }
	}
}
