using System;
using System.Windows.Forms;
using System.Drawing;
using Infragistics.Shared;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// Control owner base class that supports Strings.
	/// </summary>
	/// <seealso cref="EmbeddableEditorOwnerBase"/>
	/// <seealso cref="EmbeddableTextEditor"/>
	public abstract class TextEditorControlOwnerBase : EmbeddableEditorOwnerBase
	{
		#region Private Variables

		/// <summary>
		/// The owner holds one control for its whole life. Every accessor below reads straight from
		/// that control, so values always reflect its current state.
		/// </summary>
		TextEditorControlBase control = null;
		/// <summary>
		/// This is captured once when the owner is built, while GetEditor reads
		/// control.ControlEditor each time it is called.
		/// </summary>
		EditorWithText        editor  = null;

		#endregion // Private Variables

		#region Constructor

		/// <summary>
		/// Initializes a new <see cref="TextEditorControlOwnerBase"/>
		/// </summary>
		/// <param name="control">Control that owns the editor element</param>
		protected TextEditorControlOwnerBase( TextEditorControlBase control ) 
		{
			// verify the control parameter
			if ( control == null )
				throw new System.ArgumentException( SR.GetString("LE_V2_Exception_3") );

			// save off control 
			this.control = control;

			// save off control's edit element 
			this.editor = control.ControlEditor;
		}

		#endregion // Constructor
		
		#region Overriden Methods

		#region GetControl

		/// <summary>
		/// Returns the parent control
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>The parent control</returns>
		public override System.Windows.Forms.Control GetControl( object ownerContext )
		{
			// The ownerContext argument is ignored; this owner serves a single control.
			return this.control;
		}

		#endregion GetControl

		#region GetDataType

		/// <summary>
		/// Gets the data type that this owner supports.
		/// </summary>
		/// <returns>Returns the type of data that this owner supports.</returns>
		/// <param name="ownerContext">The context this owner is passing in</param>
		public override Type GetDataType( object ownerContext )
		{
			// Text editors report string. Derived owners override this; the dropdown base uses
			// object and the colour picker uses Color.
			return typeof( string );
		}

		#endregion GetDataType	
		
		#region GetValue

		/// <summary>
		/// Returns the value of the EmbeddableUIElementBase.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>The value of the EmbeddableUIElementBase</returns>
		/// <remarks>
		/// <para class="body">Clients must implement this method in order to properly return the data being displayed by the EmbeddableUIElementBase.</para>
		/// </remarks>
		public override object GetValue( object ownerContext )
		{
			try
			{
				// The flag tells the control that its Text is being read on the editor's behalf.
				// The finally block clears the flag even when reading Text throws.
				control.isInGetValue = true;
				return control.Text;
			}
			finally
			{
				// Runs after the return value has been read, so the flag is already clear by the
				// time the caller gets the text.
				control.isInGetValue = false;
			}
		}

		#endregion GetValue

		#region IsEnabled

		/// <summary>
		/// Indicates if current control is enabled
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>True if enabled, false if disabled</returns>
		/// <remarks>
		/// <para class="body">An embeddable element will be disabled if it's parent is disabled.</para>
		/// </remarks>
		public override bool IsEnabled( object ownerContext )
		{
			return control.Enabled;
		}

		#endregion // IsEnabled

		#region IsNullable

		/// <summary>
		/// Indicates if current editor supports null values
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>True if nullable, false if not</returns>
		public override bool IsNullable( object ownerContext )
		{
			return control.Nullable;
		}

		#endregion IsNullable
	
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
			bool resolved = false;

			// Only the text and default areas are handled. Every other area returns false and
			// falls back to default resolution.
			switch ( area )
			{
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
			// Plain text controls never draw a focus rect, because the caret already shows focus.
			// The dropdown owner overrides this for DropDownList.
			return false;
		}

		#endregion // ShouldDrawFocus

		#region GetCharacterCasing

		/// <summary>
		/// Indicates the case of the text the editor should display.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>A CharacterCasing enum Value Indicating the desired char case.</returns>
		public override System.Windows.Forms.CharacterCasing GetCharacterCasing(object ownerContext)
		{
			return control.CharacterCasing;
		}

		#endregion GetCharacterCasing	
		
		#region GetMaxLength

		/// <summary>
		/// Gets the max length of the text area.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <param name="maxLength">The maximum length allowed in the TextArea.</param>
		/// <returns>True if maxLength parameter is valid, false otherwise</returns>
		public override bool GetMaxLength(object ownerContext, out int maxLength)
		{
			// Always reported as valid, so the control's MaxLength is passed on as it stands, with
			// no translation of zero.
			maxLength = control.MaxLength;

			return true;
		}

		#endregion GetMaxLength	
		
		#region GetMaxValue

		/// <summary>
		/// Gets the maximum value allowed by the element.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>The that represents the maximum value allowed by the element.</returns>
		public override object GetMaxValue(object ownerContext)
		{
			// A null return means no upper bound is imposed on the value.
			return null;
		}

		#endregion GetMaxValue	
		
		#region GetMinValue

		/// <summary>
		/// Gets the minimum value allowed by the element.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>The that represents the minimum value allowed by the element.</returns>
		public override object GetMinValue(object ownerContext)
		{
			// A null return means no lower bound is imposed on the value.
			return null;
		}

		#endregion GetMinValue	
		
		#region GetNullText

		/// <summary>
		/// Gets the string to display when the element has a null value
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <param name="nullText">The text that will be displayed when the element has a null value</param>
		/// <returns>True if nullText param is valid, false otherwise</returns>
		public override bool GetNullText(object ownerContext, out string nullText)
		{
			nullText = control.NullText;

			return true;
		}

		#endregion GetNullText	
		
		#region GetPasswordChar

		/// <summary>
		/// Gets the character which is to be displayed instead of the orignal text.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <param name="passwordChar">Method fills in value for res.</param>
		/// <returns>True if passwordChar is valid, false otherwise</returns>
		public override bool GetPasswordChar(object ownerContext, out char passwordChar)
		{
			// Always reports success with char 0, which is a null character and not a masking
			// character. Text is therefore never masked through this owner.
			passwordChar = (char)0;

			return true;
		}

		#endregion GetPasswordChar	
		
		#region IsMultiLine

		/// <summary>
		/// Determines whether the control supports multiple lines of text.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>True if multiline</returns>
		public override bool IsMultiLine(object ownerContext)
		{
			return control.IsMultiline;
		}

		#endregion IsMultiLine	
		
		#region IsReadOnly

		/// <summary>
		/// Gets Readonly Property from control
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>True if control is ReadOnly, false otherwise</returns>
		public override bool IsReadOnly(object ownerContext)
		{
			return control.ReadOnly;
		}

		#endregion // IsReadOnly

		#region WrapText

		/// <summary>
		/// Indicates whether textual data will wrap.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>True if WrapText is set to true, false if set to false</returns>
		public override bool WrapText(object ownerContext)
		{
			// Never wraps, whether or not the control is multiline.
			return false;
		}

		#endregion // WrapText

		#region GetBorderStyle

		/// <summary>
		/// Retrieves the border style of the embeddable element.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <param name="borderStyle">An out parameter that will return the border style being used by the embeddable element.</param>
		/// <returns>True if borderStyle is valid, false otherwise</returns>
		public override bool GetBorderStyle(object ownerContext, out UIElementBorderStyle borderStyle)
		{
			// The resolved border style is passed on, not the raw property, so defaults are
			// already applied.
			borderStyle = control.BorderStyleResolved;

			return true;
		}

		#endregion // GetBorderStyle

		#region GetDisplayStyle

		/// <summary>
		/// Returns the display style of the control.  This is useful for charm.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>Display style of the current control</returns>
		/// <remarks>
		/// <para class="body">By default non-charm enabled editors can always return <see cref="EmbeddableElementDisplayStyle.Standard"/>.</para>		
		/// </remarks>
		public override EmbeddableElementDisplayStyle GetDisplayStyle(object ownerContext)
		{
			return control.DisplayStyle;
		}

		#endregion // GetDisplayStyle

		#region GetImageList

		/// <summary>
		/// Gets the currently assigned <see cref="ImageList"/>
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		public override ImageList GetImageList(object ownerContext)
		{
			return control.ImageList;
		}

		#endregion // GetImageList

		#region GetContextMenue

		/// <summary>
		/// Retrieves the context menu assigned to the <see cref="EmbeddableUIElementBase"/>
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>The context menu assigned to this element</returns>
		public override ContextMenu GetContextMenu(object ownerContext)
		{
			return control.ContextMenu;
		}

		#endregion   // GetContextMenue
		
		#region GetImageTransparentColor

		/// <summary>
		/// Retrieves the <see cref="Color"/> that will be considered transparent in any images that appear in the <see cref="EmbeddableUIElementBase"/>.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <returns>The <see cref="Color"/> that will be considered transparent in any images that appear in the <see cref="EmbeddableUIElementBase"/>.</returns>
		public override Color GetImageTransparentColor(object ownerContext)
		{
			return control.ImageTransparentColor;
		}

		#endregion   // GetImageTransparentColor

		#region DesignMode

		/// <summary>
		/// Gets a value indicating whether the parent control is in DesignMode.
		/// </summary>
		/// <remarks>
		/// <para class="body">Returns true if the parent control is currently in Design mode, false otherwise.</para>
		/// </remarks>
		public override bool DesignMode
		{
			get
			{
				// IsDesignMode is read from the control, not from this owner.
				return control.IsDesignMode;
			}
		}

		#endregion // DesignMode
	
		#region GetEditor

		/// <summary>
		/// Returns an embeddable editor associated with the error info.
		/// </summary>
		/// <param name="ownerContext">The context this owner is passing in</param>
		/// <remarks>
		/// <para class="body">This method should return the embeddable editor object to which the error information object belongs.</para>
		/// </remarks>
		public override EmbeddableEditorBase GetEditor(object ownerContext)
		{
			// use the internal control that has hte edit element, this is used for charm as well
			return control.ControlEditor;
		}

		#endregion // GetEditor
	
		#endregion // Overriden Methods
	}
}
