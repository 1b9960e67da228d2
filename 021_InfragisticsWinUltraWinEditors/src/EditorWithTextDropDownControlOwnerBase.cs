using System;
using Infragistics.Shared;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// Base class for control owners that can display a text field and
	/// a dropdown button.
	/// </summary>
	/// <seealso cref="EmbeddableEditorOwnerBase"/>
	/// <seealso cref="EmbeddableTextEditor"/>
	public class EditorWithTextDropDownControlOwnerBase : TextEditorControlOwnerBase
	{
		#region Private Variables

		/// <summary>
		/// This keeps a field typed as the dropdown control base, so dropdown-only members such as
		/// DropDownStyle and ButtonStyleResolved can be reached without casting the base class's
		/// field.
		/// </summary>
		EditorWithTextDropDownControlBase control = null;
		/// <summary>
		/// The editor is captured once, in the constructor. If the control later replaces its
		/// ControlEditor, this field still points at the old editor.
		/// </summary>
		EditorWithText					  embeddableEditor = null;

		#endregion //Private Variables

		#region Constructor

		/// <summary>
		/// Initializes a new <see cref="EditorWithTextDropDownControlOwnerBase"/>
		/// </summary>
		/// <param name="control">Control that owns the editor element</param>
		public EditorWithTextDropDownControlOwnerBase( EditorWithTextDropDownControlBase control ) : base( control )
		{
			// verify the control parameter
			if ( control == null )
				throw new ArgumentException( SR.GetString("LE_V2_Exception_3" ) );

			// save off control 
			this.control = control;

			// save off control's edit element 
			this.embeddableEditor = control.ControlEditor;

		}

		#endregion Constructor

		#region Base Class Overrides

		#region GetDataType

		/// <summary>
		/// Gets the data type that this owner supports.
		/// </summary>
		/// <returns>Returns the type of data that this owner supports.</returns>
		/// <param name="ownerContext">The context this owner is passing in</param>
		public override Type GetDataType( object ownerContext )
		{
			// This gets called at various for the combo even in non-datasource mode.
			// As such do not arbitrarily cast it to string.
			return typeof( object );
		}

		#endregion GetDataType

		#region ResolveAppearance

		/// <summary>
		/// Resolves the appearance that for the specified area.
		/// </summary>
		/// <param name="ownerContext">For implementing the IProvider Interface</param>
		/// <param name="appearance">AppearanceData object passed in to receive the resolved appearance based on the specified area.</param>
		/// <param name="requestedProps">AppearancePropFlags object specifying which properties to resolve</param>
		/// <param name="area">EmbeddableEditorArea value specifying the area for which the appearance is being requested.</param>
		/// <param name="hotTracking">Value indicating whether the element being resolved is currently in a hot tracking state</param>
		/// <param name="customArea">Specifies custom appearance area this editor belongs to in case area is <see cref="EmbeddableEditorArea.CustomEditorArea"/></param> 
		/// <returns>False to resolve the using the default values, true if the properties are resolved by this owner</returns>
		public override bool ResolveAppearance( object ownerContext, ref AppearanceData appearance, ref AppearancePropFlags requestedProps, EmbeddableEditorArea area, bool hotTracking, string customArea )
		{
			// Any area not listed returns false, which leaves that area to the default resolution.
			bool resolved = false;

			switch( area )
			{

				case EmbeddableEditorArea.ButtonArea :
					// The dropdown button area takes the control's button appearance, kept
					// separate from the text appearance.
					control.ResolveButtonAppearance( ref appearance, ref requestedProps );
					resolved = true;
					break;

				case EmbeddableEditorArea.TextArea :
				case EmbeddableEditorArea.Default :
					control.ResolveAppearance( ref appearance, ref requestedProps );
					resolved = true;
					break;

			}

			return resolved;
		}

		#endregion //ResolveAppearance

		#region ShouldDrawFocus

		/// <summary>
		/// Indicates whether a focus rect should be drawn around the UIElement
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>False to not draw a focus rect, true otherwise</returns>
		public override bool ShouldDrawFocus( object ownerContext )
		{
			// Only DropDownList style draws a focus rect. In the editable styles the text box
			// caret shows focus instead.
			if ( control.DropDownStyle != DropDownStyle.DropDownList )
				return false;

			// No focus rect while the list is open.
			if ( this.embeddableEditor.IsDroppedDown == true )
				return false;

			if ( control.Focused == false )
				return false;

			// if nothing returned false, return true
			return true;
		}

		#endregion //ShouldDrawFocus

		#region GetButtonStyle

		/// <summary>
		/// Gets the button style of the embeddable element.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <param name="buttonStyle">The embeddable element's button style will be returned in this parameter</param>
		/// <returns>True if buttonStyle is valid, false otherwise</returns>
		public override bool GetButtonStyle( object ownerContext, out UIElementButtonStyle buttonStyle )
		{
			buttonStyle = control.ButtonStyleResolved;
			return true;
		}

		#endregion GetButtonStyle

		#region DrawAsActive

		/// <summary>
		/// Indicates whether the element should be drawn using a style that indicates that it supports user-input. For example, if given control is a ComboBox, setting this value to true will cause the element to be drawn in fully three-dimensional mode and othrewise as flat mode or 2D mode.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>Defaultable boolean indicating whether the control piece should be drawn in a "user active" mode or not. Default and False cause it not to be drawn as active whereas True causes the control piece to be drawn in active mode where appropriate.</returns>
		public override DefaultableBoolean DrawAsActive( object ownerContext )
		{
			// in designmode always return active
			if ( this.DesignMode == true )
				return DefaultableBoolean.True;

			// if disabled return false because the element or its parent was disabled
			if ( control.Enabled == false )
				return DefaultableBoolean.False;

			// Added code so that combo (and other editors with text) always remains active when in
			// edit mode even when both the combo (and other editors with text) and the grid don't have focus.
			// This is implemented by simply drawing the combo (and other editors with text) in raised mode
			// if the mouse is over them and in flat mode if the mouse is not over them.
			//
			if ( control.AlwaysInEditMode && control.DisplayStyle != EmbeddableElementDisplayStyle.Standard )
			{
				// With focus anywhere inside the control, it stays drawn as active even when the
				// mouse is away.
				if ( control.ContainsFocus )
					return DefaultableBoolean.True;

				// Only a combo element gives mouse-over tracking. For any other element type the
				// cast yields null, and the checks below run instead.
				UltraComboEditorUIElement elem = control.GetControlUIElement( ) as UltraComboEditorUIElement;
				
				// For MRU while the mouse is not over the combo element while the combo
				// is in edit mode, draw it in flat style instead to indicate that it is no
				// longer accepting input.
				//
				if ( null != elem )
				{
					if ( elem.IsMouseOverElement )
						return DefaultableBoolean.True;
					else
						return DefaultableBoolean.False;
				}
			}

			// The return value is discarded; this call has no effect on the result here.
			TextEditorControlBase.GetParentForm( control );

			// return false if either no parent, or parent is not on active form AND display style is FilterOnly
			if (control.DisplayStyle != EmbeddableElementDisplayStyle.Standard && ( !Utilities.IsControlOnActiveForm( control ) ) )
				return DefaultableBoolean.False;

			// return default for rest of cases
			return DefaultableBoolean.Default;

		}

		#endregion //DrawAsActive
		
		#region IsKeyMapped

		/// <summary>
		/// Indicates whether the specified key is a key used by the owner/editor.
		/// </summary>
		/// <param name="keyData">Key being pressed</param>
		/// <param name="element">Element that has focus</param>
		/// <returns>False if the key isn't being used by the editor, true if if it is.</returns>
		public override bool IsKeyMapped(System.Windows.Forms.Keys keyData, EmbeddableUIElementBase element)
		{
			// Tab and Shift+Tab are always claimed, whatever the control's input key rules say.
			// Every other key falls through to the control's own rules.
			if (keyData == System.Windows.Forms.Keys.Tab || keyData == (System.Windows.Forms.Keys.Shift | System.Windows.Forms.Keys.Tab) )
				return true;

			return control.InternalIsInputKey(keyData);
		}

		#endregion IsKeyMapped

		#endregion //Base Class Overrides



	}
}
