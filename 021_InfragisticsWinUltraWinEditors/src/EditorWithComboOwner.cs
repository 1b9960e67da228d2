using System;
using Infragistics.Shared;

namespace Infragistics.Win.UltraWinEditors
{

	/// <summary>
	/// EmbeddableEditorOwner associated with an EditorWithCombo. Implements EmbeddableEditorOwnerBase.
	/// </summary>
	public class EditorWithComboOwner : TextEditorControlOwnerBase 
	{
		private UltraComboEditor	control = null;
		private EditorWithCombo		embeddableEditor = null;

		/// <summary>
		/// Creates an instance of an EditorWithComboOwner object.
		/// </summary>
		/// <param name="control">An instance of the control. Must not be null.</param>
		public EditorWithComboOwner( UltraComboEditor control ) : base(control)
		{
			// A null control is rejected here because every override below reads this.control and
			// would otherwise fail later with a less clear error.
			if ( control == null )
				throw new ArgumentException( SR.GetString("LE_V2_Exception_3") );

			this.control = control;
			// The editor is captured once at construction, so ShouldDrawFocus always reads the
			// drop-down state of this same editor instance.
			this.embeddableEditor = control.EditorWithCombo;
		}

		/// <summary>
		/// Gets the value of the Type of the underlying data.
		/// </summary>
		public override Type GetDataType(object ownerContext)
		{
			// Values are reported as plain objects because the combo's Value can hold any list
			// item type.
			return typeof( System.Object );
		}

		/// <summary>
		/// Gets the data value from the owner. 
		/// </summary>
		/// <returns></returns>
		public override object GetValue(object ownerContext)
		{
			return this.control.Value;
		}

		/// <summary>
		/// Gets the appearance of the owner when it is in the specified state.
		/// </summary>
		public override bool ResolveAppearance(object ownerContext, ref AppearanceData appearance, ref AppearancePropFlags requestedProps, EmbeddableEditorArea area,
			bool hotTracking, string customArea )
		{
			// Only the Custom area can leave this false, either for a custom name other than
			// "SelectedText" or when the control declines to resolve it; unknown areas also return
			// false.
			bool bResolved = false;

			if ( area == EmbeddableEditorArea.Button )
			{
				control.ResolveButtonAppearance( ref appearance, ref requestedProps );
				bResolved = true;
			}
			else if ( area == EmbeddableEditorArea.Item )
			{
				control.ResolveItemAppearance( ref appearance, ref requestedProps );
				bResolved = true;
			}
			else if ( area == EmbeddableEditorArea.Editor || area == EmbeddableEditorArea.Spin )
			{
				control.ResolveAppearance( ref appearance, ref requestedProps );
				bResolved = true;
			}
			else if ( area == EmbeddableEditorArea.Custom )
			{
				// customArea is only dereferenced for the Custom area, and a null name there would
				// throw.
				if ( customArea.Equals("SelectedText") )
				{
					bResolved = control.ResolveSelectedTextAppearance( ref appearance, ref requestedProps );
				}	
			}

			return bResolved;
		}

		/// <summary>
		/// Returns true if the focus rectangle should be drawn.
		/// </summary>
		public override bool ShouldDrawFocus(object ownerContext)
		{
			// A focus rectangle is drawn only in DropDownList style, where there is no caret to
			// show focus, and only while the list is closed.
			return ( this.control.DropDownStyle == DropDownStyle.DropDownList 
				&& !this.embeddableEditor.IsDroppedDown
				&& this.control.Focused );
		}

		/// <summary>
		/// Returns true if the editor may only select exact matches from the list.
		/// </summary>
		public override bool MustSelectFromList(object ownerContext)
		{
			// DropDownList style disallows free text, so typed input must match a list item
			// exactly.
			return this.control.DropDownStyle == DropDownStyle.DropDownList;
		}

		/// <summary>
		/// Returns the value to be used for the button style.
		/// </summary>
		public override bool GetButtonStyle( object ownerContext, out UIElementButtonStyle buttonStyle )
		{
			buttonStyle = this.control.ButtonStyleResolved;
			return true;
		}

		/// <summary>
		/// Returns whether the owner should be drawn as active or not.
		/// </summary>
		public override DefaultableBoolean DrawAsActive( object ownerContext )
		{
			// In the designer the control is always drawn active so its full appearance is visible
			// while it is laid out.
			if ( this.DesignMode )
				return DefaultableBoolean.True;

			if ( !this.control.Enabled )
				return DefaultableBoolean.False;

			// With AlwaysInEditMode and a non-standard display style, focus or mouse hover decides
			// the result, and the active-form check below is skipped whenever the UI element
			// exists.
			if ( this.control.AlwaysInEditMode && this.control.DisplayStyle != EmbeddableElementDisplayStyle.Standard )
			{
				if ( this.control.ContainsFocus )
					return DefaultableBoolean.True;

				UltraComboEditorUIElement uiElement = this.control.UIElement;

				if ( uiElement != null )
				{
					if ( uiElement.IsMouseOverElement )
						return DefaultableBoolean.True;
					else
						return DefaultableBoolean.False;
				}
			}

			// Non-standard display styles draw inactive when the control is not on the active
			// form; otherwise Default leaves the choice to the display style.
			if ( this.control.DisplayStyle != EmbeddableElementDisplayStyle.Standard )
			{
				if ( !Utilities.IsControlOnActiveForm( this.control ) )
					return DefaultableBoolean.False;
			}

			return DefaultableBoolean.Default;
		}

		/// <summary>
		/// Returns an object to be used for editor context, such as retrieving dynamic settings
		/// </summary>
		public override object GetEditorContext( object ownerContext )
		{
			// The selected index is the context, so dynamic settings can vary with the current
			// item; -1 is passed through when nothing is selected.
			return this.control.SelectedIndex;
		}

		/// <summary>
		/// Returns an optional ValueList to be displayed by the editor.
		/// </summary>
		public override IValueList GetValueList( object ownerContext )
		{
			return this.control.ValueList;
		}

		/// <summary>
		/// Returns true if the editor will auto-edit.
		/// </summary>
		public override bool GetAutoEdit( object ownerContext )
		{
			return this.control.AutoComplete;
		}

		/// <summary>
		/// Tells the editor if a given key is used in editing. The editor will not process keys 
		/// that return false; They will be sent to the owner instead.
		/// </summary>
		public override bool IsKeyMapped(System.Windows.Forms.Keys keyData, EmbeddableUIElementBase element)
		{
			// Tab and Shift+Tab are handled by the element by default; the user
			// can change that in the key down event.
			if ( ( keyData == System.Windows.Forms.Keys.Tab ||
					keyData == ( System.Windows.Forms.Keys.Tab | System.Windows.Forms.Keys.Shift ) ) )
				return true;

			// All other keys count as editing keys only if the control's own input-key test
			// accepts them; rejected keys go to the owner.
			return this.control.InternalIsInputKey( keyData );
		}
	}
}
