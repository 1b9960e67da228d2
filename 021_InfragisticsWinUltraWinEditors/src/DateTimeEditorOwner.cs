using System;
using System.Text;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win;
using Infragistics.Win.UltraWinMaskedEdit;
using Infragistics.Shared;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// An <see cref="EmbeddableEditorOwnerBase"/> implementation that provides the owner for the <see cref="DateTimeEditor"/> when the editor is displayed on an <see cref="UltraDateTimeEditor"/>
	/// </summary>
	public class DateTimeEditorOwner : EmbeddableEditorOwnerBase
	{
		/// <summary>
		/// Set once in the constructor and never reassigned, so every override below reads from the
		/// same control instance.
		/// </summary>
		UltraDateTimeEditor control = null;
		private DateTimeEditor embeddableEditor = null;

		/// <summary>
		/// Initializes a new instance of the <see cref="DateTimeEditorOwner"/> class.
		/// </summary>
		/// <param name="control">The <see cref="Infragistics.Win.UltraWinEditors.UltraDateTimeEditor">UltraDateTimeEditor</see> control</param>
		public DateTimeEditorOwner( UltraDateTimeEditor control )
		{
			// A null control is rejected up front because nearly every override dereferences
			// this.control without checking it again.
			if ( null == control )
				throw new ArgumentException( SR.GetString("LE_V2_Exception_3"));
		
			this.control = control;

			// Caches the control's editor at construction; the overrides below read
			// control.DateTimeEditor directly rather than this field.
			this.embeddableEditor = control.DateTimeEditor;
		}

		/// <summary>
		/// Returns the containing <see cref="Control"/>
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>Returns the <see cref="UltraDateTimeEditor"/> control.</returns>
		public override System.Windows.Forms.Control GetControl( object ownerContext ) 
		{
			// The owner is bound to a single control, so ownerContext is ignored here and in every
			// override below.
			return (Control)this.control;
		}

        /// <summary>
        /// Returns a Type representing the type of the editor's value. 
        /// </summary>
        /// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
        /// <returns>Returns the <see cref="DateTime"/> type.</returns>
        public override Type GetDataType(object ownerContext)
        {
            // The value type is always DateTime, even though GetValue returns whatever the
            // control's Value holds.
            return typeof(DateTime);
        }

		/// <summary>
		/// Returns the format info that should be used to format and unformat values
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <param name="provider">The format provider that should be used to format and unformat values.</param>
		/// <param name="format">A string that represents the format</param>
		public override void GetFormatInfo( object ownerContext,
			out string format, out IFormatProvider provider )
		{
			// Format string and provider both come from the control, so changing either on the
			// control changes how this editor formats and parses values.
			format   = this.control.FormatString;
			provider = this.control.FormatProvider;
		}

		/// <summary>
		/// Returns the current value of the editor. 
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>  
		/// <returns>An <see cref="Object"/> representing the editor's value.</returns>
		public override object GetValue( object ownerContext )
		{
			return this.control.Value;
		}

		/// <summary>
		/// Returns a bool indicating if the editor is in an enabled state.
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>True if the owner is enabled; otherwise false.</returns>
		public override bool IsEnabled( object ownerContext )
		{
			return this.control.Enabled;
		}

		/// <summary>
		/// Allows the editor owner to supply appearance from outside sources. This can be used to provide custom appearances based on specific areas of the control.
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <param name="appearance">An <see cref="AppearanceData"/> struct that should have its settings polulated. Properties that are not set should be left unchanged.</param>
		/// <param name="requestedProps">A <see cref="AppearancePropFlags"/> enum indicating which properties need to be initialized</param>
		/// <param name="area">An area of the <see cref="EmbeddableEditorBase"/> which identifies the portion of the element the appearance will be applied to. See <see cref="EmbeddableEditorArea"/> for additional details.</param>
		/// <param name="hotTracking">A boolean indicating if the element being drawn is in a hottracking state. This can be used to make it's appearance change when the mouse hovers over it.</param>
		/// <param name="customArea">A string representing a custom area that is not enumerated in <see cref="EmbeddableEditorArea"/>. See <see cref="EmbeddableEditorArea.Custom"/> for additional details.</param>
		/// <returns>True if the routine resolved the appearance.</returns>
		public override bool ResolveAppearance( 
			object ownerContext, 
			ref AppearanceData appearance, 
			ref AppearancePropFlags requestedProps,
			EmbeddableEditorArea area,
			bool hotTracking,
			string customArea )
		{
			// Only the drop-down, button and text areas are resolved here; any other area returns
			// false and leaves the appearance untouched.
			bool resolved = false;

			if ( area == EmbeddableEditorArea.DropDown )
			{
				// The drop-down part uses the control's drop-down appearance rather than its main
				// appearance.
				this.control.ResolveDropDownAppearance( ref appearance, ref requestedProps );
				resolved = true;
			}
			else
				if ( area == EmbeddableEditorArea.Button )
			{
				this.control.ResolveButtonAppearance( ref appearance, ref requestedProps );
				resolved = true;
			}
				else
                if (area == EmbeddableEditorArea.Text)
                {
                    // The text area uses the control's main appearance, the same one the control
                    // element uses in InitAppearance.
                    this.control.ResolveAppearance(ref appearance, ref requestedProps);
                    resolved = true;
                }

			return resolved;
		}

		/// <summary>
		/// Returns a bool indicating if the focus rect should be drawn
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>True if a focus rect should be drawn; otherwise false.</returns>
		public override bool ShouldDrawFocus( object ownerContext )
		{
			// The embedded editor never draws its own focus rectangle inside this control.
			return false;
		}
		
		/// <summary>
		/// Returns the maximum numeric value that the <see cref="EmbeddableEditorBase"/> can display
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>Maximum numeric value that the editor can display</returns>
		public override object GetMaxValue( object ownerContext ) 
		{
			// Max and min are returned as DateTime values from the control, even though the base
			// documentation speaks of numeric values.
			return this.control.MaxDate;
		}

		/// <summary>
		/// Returns the minimum numeric value that the <see cref="EmbeddableEditorBase"/> can display
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>Minimum numeric value that the editor can display</returns>
		public override object GetMinValue( object ownerContext ) 
		{
			return this.control.MinDate;
		}

		/// <summary>
		/// Returns a flag indicating whether the editor can display multi-line text 
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>Returns true if the editor can display multi-line text; otherwise false</returns>
		public override bool IsMultiLine( object ownerContext ) 
		{
			// A date editor always shows a single line of text.
			return false;
		}

		/// <summary>
		/// Returns a flag indicating whether the editor is in read-only mode
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>Returns true if the editor is in read-only mode; otherwise false</returns>
		public override bool IsReadOnly( object ownerContext ) 
		{
			return this.control.ReadOnly;
		}
		
		/// <summary>
		/// Returns true if the editor's <see cref="Control"/> is in DesignMode
		/// </summary>
		public override bool DesignMode 
		{
			get
			{
				// Design mode comes from the control, so DrawAsActive returns True for every call
				// made in the designer.
				return this.control.IsDesignMode;
			}
		}
	
		/// <summary>
		/// Returns the drop down list offset to use when displaying a drop down list
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>A Size struct that represents the drop down list offset. For additional info see <see cref="DrawUtility.CalculateBorderWidths"/></returns>
		public override Size GetDropDownListOffset( object ownerContext )
		{
			// Only the Standard display style shifts the drop-down by the border widths; other
			// styles place it with no offset.
			if ( this.control.DisplayStyle != EmbeddableElementDisplayStyle.Standard )
				return Size.Empty;
			
			UIElementBorderWidths widths =
				DrawUtility.CalculateBorderWidths( this.control.BorderStyleResolved, Border3DSide.All, this.control.UIElement );

			// The left width is negated so the list lines up with the outer edge of the border.
			// For example, a 2-pixel left and 2-pixel bottom border give an offset of (-2, 2).
			return new Size( widths.Left * -1, widths.Bottom );
		}

		/// <summary>
		/// Returns value indicating how the editor should apply stock formatting.
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>An <see cref="EmbeddableElementDisplayStyle"/> enumeration.</returns>
		public override EmbeddableElementDisplayStyle GetDisplayStyle( object ownerContext )
		{
			return this.control.DisplayStyle;
		}	

		/// <summary>
		/// Returns a bool as to whether the specified <see cref="UIElementButtonStyle"/> is supported by the control. 
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <param name="buttonStyle">[Out] An <see cref="UIElementButtonStyle"/> enumeration representing the button style</param>
		/// <returns>True if the button style is valid.</returns>
		public override bool GetButtonStyle( object ownerContext, out UIElementButtonStyle buttonStyle )
		{
			buttonStyle = this.control.ButtonStyleResolved;
			// The resolved button style is always reported as valid.
			return true;
		}

		/// <summary>
		/// Returns a <see cref="UIElementBorderStyle"/> enumeration valid for a <see cref="EmbeddableUIElementBase"/> element.
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <param name="borderStyle">A <see cref="UIElementBorderStyle"/> enumerator value</param>
		/// <returns>Returns true if <paramref name="borderStyle"/> is valid.</returns>
		public override bool GetBorderStyle( object ownerContext, out UIElementBorderStyle borderStyle )
		{
			borderStyle = this.control.BorderStyleResolved;
			// The resolved border style is always reported as valid.
			return true;
		}

		/// <summary>
		/// Returns a <see cref="DefaultableBoolean"/> representing that
		/// the editor should be active. This value determines if the <see cref="EmbeddableEditorBase"/> draws as active. 
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>A <see cref="DefaultableBoolean"/> representing that the editor should be active.</returns>
		public override DefaultableBoolean DrawAsActive( object ownerContext )
		{
			// The checks below run in order and the first match wins: design mode, then disabled,
			// then dropped down, then always-in-edit-mode, then form activity, then edit mode.
			if ( this.DesignMode )
				return DefaultableBoolean.True;

			// ----------------------------------------------------------
			// Respect the control's enabled state.
			//
			if ( false == ((Control)this.control).Enabled )
				return DefaultableBoolean.False;

			// ----------------------------------------------------------
			// Display dropped down editors but not with dropdown list
			//
			if ( this.control.DateTimeEditor.IsDroppedDown )			
				return DefaultableBoolean.True;

			// ----------------------------------------------------------
			// We also wanted it to look like embedded editors which are
			// in edit mode will show with a sunken border, even when 
			// the control is deactivated.
			//
			if ( this.control.AlwaysInEditMode && this.control.DisplayStyle != EmbeddableElementDisplayStyle.Standard )
			{
				// Focus is tested with ContainsFocus because focus sits on the child editor, not
				// on the control itself.
				if (((Control)control).ContainsFocus)
					return DefaultableBoolean.True;

				UltraDateTimeEditorUIElement element = control.UIElement;

				if (element != null)
				{
					if (element.IsMouseOverElement)
						return DefaultableBoolean.True;

					// With a non-null element this branch always returns, so the form and
					// edit-mode checks below never apply to always-in-edit-mode editors that use a
					// non-Standard style.
					return DefaultableBoolean.False;
				}
			}

			// ---------------------------------------------------------------
			// Respect the active state of the form and to right now we're 
			// only going to consider standard display style editors
			//
			Form form = TextEditorControlBase.GetParentForm( this.control );
			// A non-Standard editor on a form that is not active draws as inactive, even while it
			// is in edit mode.
			if ( this.control.DisplayStyle != EmbeddableElementDisplayStyle.Standard && false == Utilities.IsControlOnActiveForm( this.control ) )
				return DefaultableBoolean.False;

			// ----------------------------------------------------------
			// Draw the editor as active when in edit mode.
			//
			if (this.control.DateTimeEditor.IsInEditMode)
				return DefaultableBoolean.True;

			// ----------------------------------------------------------
			// Draw the editor as inactive.
			//
			return DefaultableBoolean.Default;
		}

		/// <summary>
		/// Returns mask information that the editor should use to enforce validation.
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <param name="mask">[Out]. The mask string to use</param>
		/// <param name="dataMode">[Out]. The mask data mode to use</param>
		/// <param name="displayMode">[Out]. The mask display mode to use</param>
		/// <param name="clipMode">[Out]. The mask clip mode to use</param>
		/// <returns>Returns a boolean indicating whether masking information is valid.</returns>
		public override bool GetMaskInfo(object ownerContext,
			out string mask, 
			out MaskMode dataMode, 
			out MaskMode displayMode, 
			out MaskMode clipMode )
		{
			// All four mask settings come from the control, and the mask information is always
			// reported as valid.
			mask = this.control.MaskInput;
			dataMode = this.control.MaskDataMode;
			displayMode = this.control.MaskDisplayMode;
			clipMode = this.control.MaskClipMode;

			return true;
		}

		/// <summary>
		/// Notifies the owner that the <see cref="EmbeddableEditorBase"/> has just gone into edit mode
		/// </summary>
		/// <param name="editor">Reference to the <see cref="EmbeddableEditorBase"/></param>
		public override void OnEnterEditor(EmbeddableEditorBase editor)
		{
			// The guard prevents entering edit mode a second time when the editor is already in
			// it, for example when OnPreMouseDown has just entered it and then called this method.
			if (!this.control.DateTimeEditor.IsInEditMode)
			{
				DateTimeEditorUIElement element = this.control.UIElement.GetDescendant(typeof(DateTimeEditorUIElement)) as DateTimeEditorUIElement;

				// Without a DateTimeEditorUIElement in the tree, edit mode is not entered, but the
				// children are still dirtied.
				if (element != null)
					this.control.DateTimeEditor.EnterEditMode(element);

				// Dirtying the children makes PositionChildElements run again, so the button
				// visibility, which depends on IsInEditMode, is recalculated.
				this.control.UIElement.DirtyChildElements(true);
			}
		}

		/// <summary>
		/// Notifies the owner that the <see cref="EmbeddableEditorBase"/> has just gone out of edit mode
		/// </summary>
		/// <param name="editor">Reference to the <see cref="EmbeddableEditorBase"/></param>
		public override void OnLeaveEditor(EmbeddableEditorBase editor)
		{
			// An editor set to AlwaysInEditMode never leaves edit mode here.
			if (this.control.DateTimeEditor.IsInEditMode && !this.control.AlwaysInEditMode)
			{
				// Both flags passed to ExitEditMode are true.
				this.control.DateTimeEditor.ExitEditMode(true, true);

				// Children are rebuilt so that buttons shown only in edit mode disappear.
				this.control.UIElement.DirtyChildElements(true);
			}
		}

		/// <summary>
		/// Called to determine if a specified keystroke is a mapped Input key
		/// </summary>
		/// <param name="keyData">A <see cref="System.Int32"/> value representing the key/modifier combination for a keystroke. See <see cref="Keys"/> enumeration for additional info.</param>
		/// <param name="element">Reference to the <see cref="EmbeddableUIElementBase"/></param>
		/// <returns>True if the control should handle the specified key</returns>
		public override bool IsKeyMapped( Keys keyData, EmbeddableUIElementBase element )
		{
			// Key mapping is delegated to the control so the control and its embedded editor agree
			// on which keys are input keys.
			return this.control.InternalIsInputKey( keyData );
		}

		/// <summary>
		/// Returns the <see cref="EmbeddableEditorBase"/> that the owner is using to display/edit/store a value. Almost all UI controls will return themselves from this routine.
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>Returns the <see cref="DateTimeEditor"/> used by the control.</returns>
		public override EmbeddableEditorBase GetEditor( object ownerContext )
		{
			return this.control.DateTimeEditor;
		}

		/// <summary>
		/// Returns the <see cref="System.Windows.Forms.ImageList"/> to be used by the editor
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>Returns the <see cref="System.Windows.Forms.ImageList"/> used by the control.</returns>
		public override ImageList GetImageList( object ownerContext )
		{
			return this.control.ImageList;
		}

		/// <summary>
		/// Returns the color that should be used as a transparency key when initializing <see cref="System.Drawing.Bitmap"/> objects extracted from the <see cref="System.Windows.Forms.ImageList"/>
		/// </summary>
		/// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
		/// <returns>Returns the transparent color (of type <see cref="System.Drawing.Color"/>) used for display transparency.</returns>
		public override Color GetImageTransparentColor( object ownerContext )
		{
			return this.control.ImageTransparentColor;
		}

        /// <summary>
        /// Indicates whether the value can be set to null.
        /// </summary>
        /// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
        /// <returns>True if the Editor's Value can be set to null</returns>
        public override bool IsNullable(object ownerContext)
        {
            // The null check goes to the base default if the control is absent, although the
            // constructor never lets it be null.
            UltraDateTimeEditor owner = this.control;
            if (owner == null)
                return base.IsNullable(ownerContext);

            return owner.Nullable;
        }

        /// <summary>
        /// Indicates whether the owning control has indicated what text should be displayed when the value is null.
        /// </summary>
        /// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
        /// <param name="nullText">[Out]. The text to be displayed when the value is null.</param>
        /// <returns>Will return true when the NullText is not null.</returns>
        public override bool GetNullText(object ownerContext, out string nullText)
        {
            UltraDateTimeEditor owner = this.control;
            if (owner == null)
                return base.GetNullText(ownerContext, out nullText);

            // Reports true even when NullText is null or empty; the value is passed through
            // unchanged.
            nullText = owner.NullText;

            return true;
        }

        /// <summary>
        /// Returns a character to use as a Prompt character when MaskMode is IncludePromptChar or ExcludeLiterals
        /// </summary>
        /// <param name="ownerContext">Represents contextual info about the position of the editor. See <see cref="EditorOwnerContext"/> for additional details.</param>
        /// <param name="promptChar">[Out]. The character to use as the prompt character.</param>
        /// <returns>Returns true if a valid promptChar has been set.</returns>
        public override bool GetPromptChar(object ownerContext, out char promptChar)
        {
            // The prompt character comes from the control and is always reported as valid.
            promptChar = control.PromptChar;
            return true;
        }

	}
}
