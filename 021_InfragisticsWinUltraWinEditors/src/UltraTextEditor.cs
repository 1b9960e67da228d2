#region Using directives

using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Design;
using Infragistics.Shared;
using System.Security.Permissions;
using Infragistics.Win;


#endregion Using directives

namespace Infragistics.Win.UltraWinEditors
{

	/// <summary>
	/// 	TextBox control with Infragistics functionality. 
	/// </summary>
	[DefaultEvent( "ValueChanged" ),
		ToolboxBitmapAttribute( typeof( UltraTextEditor ) ), 
		DefaultProperty( "Text" ),
		Designer( typeof( UltraTextEditorDesigner ) ),
        LicenseProvider( typeof( Infragistics.Shared.UltraLicenseProvider ) ),
		UltraLicense( "UltraTextEditor" )]
	public class UltraTextEditor : TextEditorControlBase, IProvidesEmbeddableEditor, IUltraLicensedComponent
	{
		#region Constants
		// Constants
		private const UIElementBorderStyle	defaultBorderStyle	= UIElementBorderStyle.Default;
		private const EmbeddableElementDisplayStyle	defaultDisplayStyle	= EmbeddableElementDisplayStyle.Default;
		private const bool defaultAcceptsTab		= false;
		private const bool defaultAcceptsReturn		= false;
		private const bool defaultAutoSize			= true;
		private const CharacterCasing defaultCharacterCasing	= CharacterCasing.Normal;
		private const bool defaultHideSelection = true;
		private const int defaultMaxLength = 32767;
		private const bool defaultMultiline			= false;
		private const char defaultPasswordChar = (char)0;
		private const bool defaultReadOnly = false;
		private const ScrollBars defaultScrollbars = ScrollBars.None;
		private const bool defaultWordWrap			= true;
		private const bool defaultAlwaysInEditMode	= false;
		private const bool defaultNullable			= false;
		#endregion // Constants
  
		#region Member Vars
		private UltraLicense license = null;
		private EditorWithTextOwner	embeddableOwner		= null;

		private bool				autoSize			= defaultAutoSize;
		private ScrollBars			scrollBars			= defaultScrollbars;
		private bool				multiline			= defaultMultiline;
		private char				passwordChar		= defaultPasswordChar;
		private bool				wordWrap			= defaultWordWrap;
        private Color				transparentColor	= Color.Transparent;
		private EditorWithText		editor				= null;


		private EditorWithText		editorCopy			= null;
		#endregion // Member Vars
        
		#region Constructor
		/// <summary>
		/// 	Initializes a new instance of the control.
		/// </summary>
		public UltraTextEditor()
		{
			try 
			{
				// A missing license file is swallowed, so the control is still built; license then
				// stays null.
				license = LicenseManager.Validate(typeof(Infragistics.Win.UltraWinEditors.UltraTextEditor), this) as Infragistics.Shared.UltraLicense;
			}
			catch(System.IO.FileNotFoundException)
			{
				// Nop, do nothing
			}

			// Create the ui element
			//
			this.mainElement = new UltraTextEditorUIElement( this );
			
			// The owner reads ControlEditor in its constructor, so this must run after base
			// construction has made the editor.
			this.embeddableOwner = new EditorWithTextOwner( this );
		}
		#endregion // Constructor

		/// <summary>
		/// 	Provides access to the ui element hierarchy.
		/// </summary>		
		[
		LocalizedCategory("LC_Misc"),
		LocalizedDescription("LD_UltraTextEditor_P_UIElement"),
		Browsable(false)
		]
		public UltraTextEditorUIElement UIElement
		{
			get
			{
				return this.ControlUIElement as UltraTextEditorUIElement;
			}
		}

		#region Base class overrides
		/// <summary>
		/// 	Protected property that derived classes can override to return their type-specific ui element. If not overrided, this property returns null. Returns null by default.
		/// </summary>
		protected override ControlUIElementBase ControlUIElement
		{
			get
			{
				return (UltraTextEditorUIElement)this.mainElement;
			}
		}
		#endregion // Base class overrides

		#region PasswordChar

		/// <summary>
		/// 	Changes the character used to mask characters of a password in a single-line TextBox control.
		/// </summary>
		/// <remarks>
		/// <p class="body">This property is useful when entering passwords - it allows you to determine the character
		/// that is displayed in place of other characters typed into the control.</p>
		/// <p class="body">This property will only accept a single character (length=1). If you would like to remove a previously set password char 
		/// you should use the ResetPasswordChar method.</p>
		/// <p class="body">This property is only available when the Multiline property is set to False.</p>
		/// </remarks>
		[LocalizedCategory("LC_Behavior")]
		[LocalizedDescription("LD_UltraTextEditor_P_PasswordChar")]
		public char PasswordChar
		{
			get
			{
				return this.passwordChar;
			}
			set
			{
				if ( value != this.passwordChar )
				{
					this.passwordChar = value;
					this.NotifyPropChange( PropertyID.PasswordChar );

					// In edit mode the live TextBox is changed directly; otherwise the child
					// elements are rebuilt so drawing picks up the new mask.
					if ( this.ControlEditor.IsInEditMode )
						this.ControlEditor.TextBox.PasswordChar = value;
					else
						this.UIElement.DirtyChildElements();
				}
			}
		}
		#endregion // PasswordChar

		#region Multiline

		/// <summary>
		/// 	Controls whether this is a multiline editor.
		/// </summary>
		/// <remarks>
		/// <p class="body">When this property is set to <b>True</b> the editor allows multiline text entry. 
		/// This property must be set to <b>True</b> if you would like the control to automatically size itself
		/// to accomadate additional lines of text entered into the editor.</p>
		/// <p class="body">Multiple lines of text can be displayed by using the ScrollBars property and the Multiline property. 
		/// If the ScrollBars propery is set to None, the Multiline property is set to True, and the AutoSize property is set to False,
		/// the text remains in a single line (no wordwrapping). The control automatically grows if either the number of characters reaches the
		/// MaxLength property value, or the height of the text exceeds the height of the multiline control. If the control cannot grow any larger, 
		/// the next character inserts a line break.</p>
		/// <p class="body">If the ScrollBars property is set to None, the Multiline property is set to True, and the AutoSize property is set to True,
		/// the text remains in a single line (no wordwrapping). The control automatically grows if either the number of characters reaches the
		/// MaxLength property value, or the height of the text exceeds the height of the multiline control. If the control cannot grow any larger, 
		/// the next character inserts a line break.</p>
		/// <p class="body">If the ScrollBars property is set to None, the Multiline property is set to True, and the AutoSize property is set to False,
		/// the text is be wordwrapped (if the <b>WordWrap</b> property is True). The control automatically grows if either the number of characters reaches the
		/// MaxLength property value, or the height of the text exceeds the height of the multiline control. If the control cannot grow any larger.</p>
		/// <p class="body">If the ScrollBars property is set to Both (Horizontal and Vertical), the Multiline property is set to True, the AutoSize property is set to False and
		/// the WordWrap property is set to False, the text will be treated as a single line and display whichever scrollbars are specified by the ScrollBars 
		/// property. The control does <b>not</b> resize automatically by simply entering more text into the control.</p>
		/// </remarks>
		[LocalizedDescription("LD_UltraTextEditor_P_Multiline")]
		[LocalizedCategory("LC_Behavior")]
		public bool Multiline
		{
			get
			{
				return this.multiline;
			}
			set
			{
				if ( value != this.multiline )
				{
					this.multiline = value;			

					// If multiline is being set to false. 
					// Auto size control if necessary
					//
					if ( !value && this.autoSize )
						this.AutoSizeControl();

					// Notify of the prop change
					//
					this.NotifyPropChange( PropertyID.Multiline );

					if ( this.ControlEditor.IsInEditMode )
						this.ControlEditor.TextBox.Multiline = value;
					else
						this.UIElement.DirtyChildElements();

				}
			}
		}

		/// <summary>
		/// 	When this property is set to true, multi-line text portion of the control will wrap to the next line when necessary.
		/// </summary>
		/// <remarks>
		/// <p class="body">When set to <b>True</b>, the multi-line text portion of the control wraps automatically to the next line when text reaches the right
		/// edge of the editor. This property has no affect when the control is not multiline.</p>
		/// </remarks>
		[LocalizedCategory("LC_Behavior")]
		[LocalizedDescription("LD_UltraTextEditor_P_WordWrap")]
		public bool WordWrap
		{
			get
			{
				return this.wordWrap;
			}
			set
			{
				if ( value != this.wordWrap )
				{
					this.wordWrap = value;			

					// Notify of the prop change
					//
					this.NotifyPropChange( PropertyID.WordWrap );

					// Outside edit mode nothing is dirtied here; the owner reports WordWrap
					// through WrapText when elements are next drawn.
					if ( this.ControlEditor.IsInEditMode )
						this.ControlEditor.TextBox.WordWrap = value;
				}
			}
		}

		#endregion // Multiline

		#region Editor



		EmbeddableEditorBase IProvidesEmbeddableEditor.Editor
		{
			get
			{
				return this.ProvidedEditor;
			}
		}

		/// <summary>
		/// 	Returns if the specified key is one recognized by the control. 
		/// </summary>
		protected override bool IsInputKey( Keys keyData )
		{
			// Tab and Shift+Tab are always claimed as input keys so OnEditorKeyDown can choose
			// between inserting a tab and moving focus.
			if ( keyData == Keys.Tab || keyData == ( Keys.Shift | Keys.Tab ) )
			{
				return true;
			}
			else
				return this.ControlEditor.IsInputKey( keyData );
				
		}

		/// <summary>
		/// Every character is accepted as input except those typed with Alt held, which are left
		/// for mnemonics and menus.
		/// </summary>
		protected override bool IsInputChar( char charCode )
		{
			// Do not do anything if the alt key is down.
			if ( ( Control.ModifierKeys & Keys.Alt ) == Keys.Alt )
				return false;

			return true;
			
		}


		/// <summary>
		/// 	Scrolls the content of the editable area to the current caret position.
		/// </summary>
		public void ScrollToCaret()
		{
			this.ControlEditor.TextBox.ScrollToCaret();
		}

		#endregion // Editor


		#region AcceptsReturn

		/// <summary>
		/// 	Indicates whether pressing the ENTER key in a multiline editor creates a new line of text or activates the default button for the form.
		/// </summary>
		/// <remarks>
		/// <p class="body">When this property is <b>False</b>, pressing the ENTER key clicks the default button for the form. If the Multiline property is False, this property has no effect.</p>
		/// <p class="body"><b>Note: If this property is set to True and DialogResult is set to an OK or Cancel button, the ESC and ENTER keys will not be processed by the form and 
		/// the user would not be able to commit or cancel the data entry on the form. This would force the user to commit or cancel by clicking the buttons.</b></p>
		/// </remarks>		
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[LocalizedDescription("LD_UltraTextEditor_P_AcceptsReturn")]
		[LocalizedCategory("LC_Behavior")]
		public bool AcceptsReturn
		{
			get
			{
				return this.ControlEditor.AcceptsReturn;
			}
			set
			{
				if ( value != this.ControlEditor.AcceptsReturn )
				{
					this.ControlEditor.AcceptsReturn = value;

					// Make sure we update the shared editor so all elements
					// hooked up to it get synched correctly.
					// 
					this.ProvidedEditor.AcceptsReturn = value;

					this.NotifyPropChange( PropertyID.AcceptsReturn );
				}
			}
		}

		#endregion // AcceptsReturn

		#region AcceptsTab

		/// <summary>
		/// 	Indicates whether pressing the Tab key in a multiline editor control or auto-expanding autocompletion 
		/// 	combo box inserts a tab character in the text instead of moving the focus to the next control in the tab order.
		/// </summary>
		/// <remarks>
		/// <p class="body">If an Infragistics editor has the focus and AcceptsTab true, you can enter a tab character in the text by pressing 
		/// <b>Ctrl</b>-<b>Tab</b>. This shortcut will not work if the AcceptsTab property is set to false.</p>
		/// </remarks>
		[LocalizedCategory("LC_Behavior")]
		[LocalizedDescription("LD_UltraTextEditor_P_AcceptsTab")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public bool AcceptsTab
		{
			get
			{
				return this.ControlEditor.AcceptsTab;
			}
			set
			{
				if ( value != this.ControlEditor.AcceptsTab )
				{
					this.ControlEditor.AcceptsTab = value;

					// Make sure we update the shared editor so all elements
					// hooked up to it get synched correctly.
					// 
					this.ProvidedEditor.AcceptsTab = value;

					this.NotifyPropChange( PropertyID.AcceptsTab );
				}
			}
		}

		#endregion // AcceptsTab

		#region Scrollbars

		/// <summary>
		/// 	Indicates which scroll bars should appear on the control when the <see cref="Multiline">Multiline</see> property is true and the 
		/// 	<see cref="WordWrap">WordWrap</see> property is false.
		/// </summary>
		/// <remarks>
		/// <p class="body">When the <b>Multiline</b> property is False and the <b>WordWrap</b> property is True the scrollbars will not be displayed automatically regardless of 
		/// what value is set in the Scrollbars property as the control is considered a single-line control</p>
		/// </remarks>
		[LocalizedCategory("LC_Behavior")]
		[LocalizedDescription("LD_UltraTextEditor_P_Scrollbars")]
		public ScrollBars Scrollbars
		{
			get
			{
				return this.scrollBars;
			}
			set
			{
				if ( value != this.scrollBars )
				{
					// Only the field and a property change; the owner reads it through
					// GetTextBoxScrollBars when elements are rebuilt.
					this.scrollBars = value;

					this.NotifyPropChange( PropertyID.Scrollbars );
				}
			}
		}

		#endregion // Scrollbars

		#region Text Property

        /// <summary>
        /// 	The text associated with the control. 
        /// </summary>
        /// <remarks>
        /// <p class="body"><B>Text</B> is generally the same ‘as displayed’ text in the control. If the control has data bound to it via a DataSource property, 
        /// setting this property to a non-empty string will cause a call to UpdateValue that will attempt to set the underlying data with the new Text value.</p>
        /// <p class="body">If the value of the <see cref="Value">Value</see> property is set programmatically the Text property will reflect the value of the ToString method of the value property</p>
        /// </remarks>
        [
		LocalizedCategory("LC_Data"),
		LocalizedDescription("LD_UltraTextEditor_P_Text"),
		Bindable(true)
		]
		public override string Text
		{
			get
			{
				// Outside edit mode the cached text is returned, with NullText in place of null
				// and CharacterCasing applied to the cache itself.
				if ( ! this.ControlEditor.IsInEditMode )
				{
					if ( null == this.textValue )
					{
						this.textValue = this.NullText;
					}
					else
					{
						if ( this.CharacterCasing == CharacterCasing.Upper )
						{
							this.textValue = this.textValue.ToUpper( System.Globalization.CultureInfo.CurrentCulture );
						}
						else if ( this.CharacterCasing == CharacterCasing.Lower )
						{
							this.textValue = this.textValue.ToLower( System.Globalization.CultureInfo.CurrentCulture );
						}							
					}

					return this.textValue;
				}
				else
				{
					// Added !this.isInGetValue check. That way we won't call the Value property
					// if we are being called from within it.
					//
					if ( ! this.isInGetValue && this.ControlEditor.IsValid && null != this.ControlEditor.Value )
					{
						this.textValue = this.ControlEditor.Value.ToString();
						return this.textValue;
					}

					if ( null == this.textValue )
						this.textValue = this.NullText;
					
					return this.textValue;					
				}
			}

			set
			{
				// If the newly specified value is the same as the text value, then
				// return. This prevents the infinte recursion. The editor will
				// short circuit the InitEditor call on the new value. In effect, we
				// are not setting anything.
				//
				if ( value == this.textValue )
					return;

                //	Reset the modified flag in a finally block
                //
                try
                {
                    if ( ! this.ControlEditor.IsInEditMode )
                    {
                        // Initialize the internal text variable.
                        //
                        this.textValue = value;
                        mainElement.DirtyChildElements( true );
                        this.NotifyPropChange( PropertyID.Text );
						// Outside edit mode ValueChanged is raised here, as no editor is there to
						// raise it.
						this.FireValueChanged( new EventArgs() );
                        this.OnTextChanged( new EventArgs() );
                        return;
                    }

                    // Initialize the internal text variable.
                    //
                    if ( null != value )
                        this.textValue = value.ToString();
                    else
                        this.textValue = null;

                    // Set the value and update the ui
                    this.ControlEditor.Value = value;

                    mainElement.DirtyChildElements( true );
                    this.NotifyPropChange( PropertyID.Text );
                    this.OnTextChanged( new EventArgs() );
                }
                finally 
                {
                    // Modified is cleared whichever path runs, even on an exception, since a set
                    // from code is not a user edit.
                    this.Modified = false;
                }

			}
		}
		#endregion // Text Property 

		#region TextChanged

		/// <summary>
		/// 	Event is fired after the Text property value has changed.
		/// </summary>
		/// <remarks>
		/// <p clas="body">Event is fired after the <b>Text</b> property value has changed. This can occur programmatically or a result of direct user interaction with the control. 
		/// It is not fired when the underlying data valute is changed but rather after the control's data has been updated.</p>
		/// </remarks>
		[
		Browsable(false),
		EditorBrowsable( EditorBrowsableState.Never )
		]
		public new event EventHandler TextChanged
		{
			add
			{
				base.TextChanged += value;
			}
			remove
			{
				base.TextChanged -= value;
			}
		}

		#endregion // TextChanged

		#region EditorWithTextElement

		/// <summary>
		/// Returns the EditorWithTextUIElement this control contains
		/// </summary>
		internal EditorWithTextUIElement EditorWithTextElement
		{
			get
			{
				return this.UIElement.GetDescendant( typeof(EditorWithTextUIElement) ) as EditorWithTextUIElement;
			}
		}

		#endregion // EditorWithTextElement

		#region ShouldSerializePasswordChar

		/// <summary>
		/// 	Called internally to determine if the PasswordChar property should be serialized to a resource file. Returns false if the property is equal to the default.
		/// <P>Even though this public method is available on all instances of Infragistics controls, it is not meant to be called from outside code.</P>
		/// <P><B>NOTE: this method should not be wrapped by an &lt;EditorBrowsable( EditorBrowsableState.Never ) &gt;</B>. It must be available so that any outside code can route the <B>ShouldSerialize</B> call through here. This method looks at the particular control's assigned Appearance object for instances in which the Appearance is shared by multiple controls and if it is, it looks 
		/// at the Appearance originally passed to the <see cref="Infragistics.Win.IUltraControl.Appearance">Appearance property</see> of the <see cref="Infragistics.Win.IUltraControl">IUltraControl</see> interface to determine whether or not to serialize.</P>
		/// <P>Also note that the ShouldSerializeXXX methods are documented nowhere in the help, but are available for use from outside code. Just drag an instance of 'UltraWinGrid' onto a form (or an 'UltraFormattedLinkLabel', or whatever), and drop a button next to it, with the following code:
		/// <B>if ( this.ultraWinGrid1.ShouldSerializeBackColor() == true )</B>it will return a boolean if the propety is not the default, or throw if it may not be appropriate (called on the wrong object, for example).</P>
		/// </summary>
		/// <returns>True if the property is not equal to the default.</returns>
		protected bool ShouldSerializePasswordChar()
		{
			return this.PasswordChar != UltraTextEditor.defaultPasswordChar;
		}

		#endregion // ShouldSerializePasswordString

		#region ShouldSerializeScrollbars

		/// <summary>
		/// 	Called internally to determine if the Scrollbars property should be serialized to a resource file. Returns false if the property is equal to the default.
		/// <P>Even though this public method is available on all instances of Infragistics controls, it is not meant to be called from outside code.</P>
		/// <P><B>NOTE: this method should not be wrapped by an &lt;EditorBrowsable( EditorBrowsableState.Never ) &gt;</B>. It must be available so that any outside code can route the <B>ShouldSerialize</B> call through here. This method looks at the particular control's assigned Appearance object for instances in which the Appearance is shared by multiple controls and if it is, it looks 
		/// at the Appearance originally passed to the <see cref="Infragistics.Win.IUltraControl.Appearance">Appearance property</see> of the <see cref="Infragistics.Win.IUltraControl">IUltraControl</see> interface to determine whether or not to serialize.</P>
		/// <P>Also note that the ShouldSerializeXXX methods are documented nowhere in the help, but are available for use from outside code. Just drag an instance of 'UltraWinGrid' onto a form (or an 'UltraFormattedLinkLabel', or whatever), and drop a button next to it, with the following code:
		/// <B>if ( this.ultraWinGrid1.ShouldSerializeBackColor() == true )</B>it will return a boolean if the propety is not the default, or throw if it may not be appropriate (called on the wrong object, for example).</P>
		/// </summary>
		/// <returns>True if the property is not equal to the default.</returns>
		protected bool ShouldSerializeScrollbars()
		{
			return this.Scrollbars != UltraTextEditor.defaultScrollbars;
		}

		#endregion // ShouldSerializeScrollbars

		#region ShouldSerializeWordWrap

		/// <summary>
		/// 	Called internally to determine if the WordWrap property should be serialized to a resource file. Returns false if the property is equal to the default.
		/// <P>Even though this public method is available on all instances of Infragistics controls, it is not meant to be called from outside code.</P>
		/// <P><B>NOTE: this method should not be wrapped by an &lt;EditorBrowsable( EditorBrowsableState.Never ) &gt;</B>. It must be available so that any outside code can route the <B>ShouldSerialize</B> call through here. This method looks at the particular control's assigned Appearance object for instances in which the Appearance is shared by multiple controls and if it is, it looks 
		/// at the Appearance originally passed to the <see cref="Infragistics.Win.IUltraControl.Appearance">Appearance property</see> of the <see cref="Infragistics.Win.IUltraControl">IUltraControl</see> interface to determine whether or not to serialize.</P>
		/// <P>Also note that the ShouldSerializeXXX methods are documented nowhere in the help, but are available for use from outside code. Just drag an instance of 'UltraWinGrid' onto a form (or an 'UltraFormattedLinkLabel', or whatever), and drop a button next to it, with the following code:
		/// <B>if ( this.ultraWinGrid1.ShouldSerializeBackColor() == true )</B>it will return a boolean if the propety is not the default, or throw if it may not be appropriate (called on the wrong object, for example).</P>
		/// </summary>
		/// <returns>True if the property is not equal to the default.</returns>
		protected bool ShouldSerializeWordWrap()
		{
			bool defaultWordWrap = UltraTextEditor.defaultWordWrap;
			return this.WordWrap != defaultWordWrap;
		}
		#endregion // ShouldSerializeWordWrap


        #region Code for synchronizing a text editor

        internal void SynchronizeEditorProperties( )
        {
            // Nothing to copy until both editors exist.
            if ( null == this.editor || null == this.editorCopy )
                return;

            editorCopy.AcceptsReturn = editor.AcceptsReturn;
            editorCopy.AcceptsTab = editor.AcceptsTab;
            editorCopy.ScrollBars = editor.ScrollBars;
        }

        #endregion // Code for synchronizing a text editor


        /// <summary>
        /// 	Returns whether the control is multiline.
        /// </summary>
        protected internal override bool IsMultiline
        {
            get
            {
                return this.Multiline;
            }
        }

        /// <summary>
        /// 	Called when control's appearance should be resolved 
        /// </summary>
        /// <param name="appData">Uninitialized appData</param>
        /// <param name="requestedProps">requested properties</param>
        protected internal override void ResolveControlAppearance( ref AppearanceData appData, ref Infragistics.Win.AppearancePropFlags requestedProps )
        {
            if ( this.HasAppearance )
                this.Appearance.MergeData( ref appData, ref requestedProps );

			// Each block below fills a requested property only if the Appearance did not set it,
			// then clears its flag so later resolvers skip it.
			if ( ((requestedProps & AppearancePropFlags.BackColor) != 0) &&
				!appData.HasPropertyBeenSet( AppearancePropFlags.BackColor ) )
			{
				appData.BackColor = this.BackColor;
				requestedProps &= ~AppearancePropFlags.BackColor;
			}

			if ( ((requestedProps & AppearancePropFlags.ForeColor) != 0) &&
				!appData.HasPropertyBeenSet( AppearancePropFlags.ForeColor ) )
			{
				appData.ForeColor = this.ForeColor;
				requestedProps &= ~AppearancePropFlags.ForeColor;
			}

			if ( ((requestedProps & AppearancePropFlags.BackColorDisabled) != 0) &&
				!appData.HasPropertyBeenSet( AppearancePropFlags.BackColorDisabled ) )
			{
				// Disabled colors default to the system control colors when no appearance supplies
				// them.
				appData.BackColorDisabled = SystemColors.Control;

				requestedProps &= ~AppearancePropFlags.BackColorDisabled;
			}

			if ( ((requestedProps & AppearancePropFlags.ForeColorDisabled) != 0) &&
				!appData.HasPropertyBeenSet( AppearancePropFlags.ForeColorDisabled ) )
			{
				appData.ForeColorDisabled = SystemColors.ControlDark;

				requestedProps &= ~AppearancePropFlags.ForeColorDisabled;
			}


			if ( ((requestedProps & AppearancePropFlags.BorderColor) != 0) &&
				!appData.HasPropertyBeenSet( AppearancePropFlags.BorderColor ) )
			{
				// The border takes the fore color when no border color was set.
				appData.BorderColor = this.ForeColor;
				requestedProps &= ~AppearancePropFlags.BorderColor;
			}

			if ( ((requestedProps & AppearancePropFlags.ImageBackground) != 0) &&
				!appData.HasPropertyBeenSet( AppearancePropFlags.ImageBackground ) )
			{
                if (null == appData.ImageBackground)
                    appData.ImageBackground = this.BackgroundImage;
				requestedProps &= ~AppearancePropFlags.ImageBackground;
			}

            // handle cursor setting
            if ((( requestedProps & AppearancePropFlags.Cursor ) != 0 )  && 
                appData.HasPropertyBeenSet(AppearancePropFlags.Cursor ))
            {
                if (null == appData.Cursor)
                    appData.Cursor = this.Cursor;
                requestedProps &= ~AppearancePropFlags.Cursor;
            }
        }

		#region OnEditorKeyDown

		/// <summary>
		/// 	This method is being called from the editor's keydown override when a keydown
		/// 	event occurs.
		/// </summary>
		/// <param name="sender">The object sending the event</param>
		/// <param name="args">Contains details about the event including the key pressed</param>
		protected override void OnEditorKeyDown(object sender, System.Windows.Forms.KeyEventArgs args)
		{
            // we don't want to handle special ultra text editor keys if the event was already handled
            // vs. this control. For example in a grid keyactionmappings user wants to override default
            // behavior, so it should base precedence over default text editor behavior.
            //
            // Call the OnKeyDown on self.
            //
            this.OnKeyDown( args );
            // Handlers of KeyDown, such as key action mappings, take priority; once Handled, the
            // built-in Tab handling is skipped.
            if ( args.Handled )
                return;

            bool	doReturn = false; 

						
			if ( args.KeyData == Keys.Tab || args.KeyData == ( Keys.Shift | Keys.Tab ) )
			{
				// Bail if AcceptsTab is true (i.e. it wants the tab for itself)
				//
				if ( this.Multiline && this.AcceptsTab )
					return;

				// Even when the desired outcome cannot be achieved an event was being bubbled
				// up to this class indicating that the outcome has been achieved. That was 
				// causing us to return without moving the focus.
				//
				doReturn = true;

				// Exit the edit mode for the editors that don't have AlwaysInEditMode set to true.
				// This way if an invalid value is entered in the editor, it will leave the editor
				// in the edit mode.
				//
				// ---------------------------------------------------------------------------------------
				if ( this.ControlEditor.IsInEditMode && ! this.AlwaysInEditMode )
				{
					// Edit mode is left before focus moves; with AlwaysInEditMode the editor stays
					// in edit mode.
					this.ControlEditor.ExitEditMode( true, true );
				}
				// ---------------------------------------------------------------------------------------

				
				bool forward = true;

				// Shift is read from the live modifier state, so Shift+Tab moves focus backward.
				if ( ( ( Control.ModifierKeys & Keys.Shift ) != 0 ) )
					forward = false;

				try
				{
					// If this textbox is the active control of a user control, then
					// we need to have the user control shift the focus to the next 
					// sibling control
					//
					// If we don't do this, focus will stay on this textbox control
					// even though we attemt ot move focus here.
					//
					if ( IsOnUserControl( this ) )
					{
                        //	we need to set focus to ourselves first
                        //	,otherwise the base UserControl class will not call our OnGotFocus
                        //	and we will get stuck in the EditMode
                        this.dontEnterEditModeOnFocus = true;
                        if(this.Focus())
					    {
						    args.Handled = this.ProcessDialogKey( args.KeyData );
					    }
                        return;
                    }
				}
				finally
				{
					// The flag is cleared even when Focus or ProcessDialogKey throws.
					this.dontEnterEditModeOnFocus = false;
				}

				this.SetFocusToNextControl( forward );
			}

            // Tab and Shift+Tab are never passed to the text box listener; all other keys are.
            if (!doReturn)
                ((IEmbeddableTextBoxListener)ControlEditor).OnKeyDown( args );
        }

		#endregion // OnEditorKeyDown

        #region Mouse message pumping support

		#region OnEditorMouseDown

		/// <summary>
		/// 	This method is being called from the editor's DealWithMouseDownMessage 
		/// 	override when a mouse down event occurs.
		/// </summary>
		/// <param name="sender">The object sending the event</param>
		/// <param name="e">Contains details about the event including the mouse button pressed and location</param>
		private void OnEditorMouseDown( object sender, EmbeddableMouseDownEventArgs e )
		{
			try
			{
				// The bypass flag is set and cleared at once, so it is true only inside this try
				// block.
				this.bypassMouseHandlingValue = true;
			}
			finally
			{
				this.bypassMouseHandlingValue = false;
			}
		}

		#endregion // OnEditorMouseDown

		#region OnEditorMouseUp

		/// <summary>
		/// 	This method is being called from the editor's DealWithMouseUpMessage 
		/// 	override when a mouse up event occurs.
		/// </summary>
		/// <param name="sender">The object sending the event</param>
		/// <param name="e">Contains details about the event including the mouse button pressed and location</param>
		private void OnEditorMouseUp( object sender, EmbeddableMouseEventArgs e )
		{
			try
			{
				this.bypassMouseHandlingValue = true;
			}
			finally
			{
				this.bypassMouseHandlingValue = false;
			}
		}

		#endregion // OnEditorMouseUp

		#endregion // Mouse message pumping support

		#region Version

		/// <summary>
		/// 	Displays an 'About' dialog box indicating editor and version information.
		/// </summary>
		[
		EditorBrowsable( EditorBrowsableState.Never ),
		DesignOnly(true),
		LocalizedDescription("LD_UltraTextEditor_P_About"),
		LocalizedCategory("LC_Design"),
		Editor(typeof(Infragistics.Shared.AboutDialogEditor), typeof(System.Drawing.Design.UITypeEditor)),
		ParenthesizePropertyName(true),
		DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden )
		]
		public object About
		{
			get
			{
				return null;
			}
		}

		Infragistics.Shared.UltraLicense Infragistics.Shared.IUltraLicensedComponent.License
		{
			get
			{
				return this.license;
			}
		}

		#endregion // Version

		#region Hide Some Properties

		#region BackColor

		/// <summary>
		/// 	Background color of the control
		/// </summary>
		/// <remarks>
		/// <p class="body"><B>BackColor</B> is used to get or set the background color of the control.</p>
		/// <p class="body"><B>BackColor</B> should be used to change the background color or the control. The ForeColor property should be used
		/// to change the color of the text shown in the control.</p>
		/// </remarks>
		[Browsable(false)]
		[EditorBrowsable( EditorBrowsableState.Never )]
		public override Color BackColor
		{
			get
			{
				return base.BackColor;
			}
			set
			{
				base.BackColor = value;

				// This is so that the user can change the setting through code. This only affects EmbeddableEditorBase
				// when they haven't set their own Appearance.
				//
				this.Appearance.BackColor = value;
			}
		}

		#endregion // BackColor

		#region BackgroundImage




		/// <summary>
		/// 	Background image displayed in the control.
		/// </summary>
		/// <remarks>
		/// <p class="body"><B>BackgroundImage</B> is used to get or set the background image displayed in a control.</p>
		/// </remarks>
		[EditorBrowsable( EditorBrowsableState.Never )]
		[Browsable(false)]
		public override Image BackgroundImage
		{
			get
			{
				return base.BackgroundImage;
			}
			set
			{
				base.BackgroundImage = value;

				// This is so that the user can change the setting through code. This only effects EmbeddableEditorBase
				// when they haven't set their own Appearance.
				//
				this.Appearance.ImageBackground = value; 
			}
		}

		#endregion // BackgroundImage

		#region Font

		/// <summary>
		/// 	Font of the text in the control
		/// </summary>
		/// <remarks>
		/// <p class="body"><B>Font</B> is used to get or set the font for the text in the control.</p>
		/// </remarks>
		[Browsable(false)]
		[EditorBrowsable( EditorBrowsableState.Never )]
		public override Font Font
		{
			get
			{
				return base.Font;
			}
			set
			{
				base.Font = value;

				// This is so that the user can change the setting through code. This only effects EmbeddableEditorBase
				// when they haven't set their own Appearance.
				//
				// Only pass on Font details if the value passed in is not null. This code also requires a FontData struct
				// from our appearance, and because that is not a nullable type, we can't make assignments to it if
				// base.Font is null.
				//
				if ( null != base.Font )
				{
					this.Appearance.FontData.Name = base.Font.Name;
					this.Appearance.FontData.SizeInPoints = base.Font.SizeInPoints;
					this.Appearance.FontData.Bold		= base.Font.Bold ? DefaultableBoolean.True : DefaultableBoolean.False;
					this.Appearance.FontData.Italic		= base.Font.Italic ? DefaultableBoolean.True : DefaultableBoolean.False;
					this.Appearance.FontData.Strikeout	= base.Font.Strikeout ? DefaultableBoolean.True : DefaultableBoolean.False;
					this.Appearance.FontData.Underline	= base.Font.Underline ? DefaultableBoolean.True : DefaultableBoolean.False;
				}
			}
		}

		#endregion // Font

		#region ForeColor

		/// <summary>
		/// 	Foreground color of the control
		/// </summary>
		/// <remarks>
		/// <p class="body"><B>ForeColor</B> is used to get or set the foreground color of the control for the text
		/// displayed in the control. The BackColor property should be used to get or set the background
		/// color of the control.</p>
		/// <p class="body"><B>ForeColor</B> of an Ultra control is handled somewhat differently that that of other Infragistics controls. 
		/// An Ultra control has an Appearance property that can be used to change one or more appearance-related properties 
		/// of the control, one such property being the control's ForeColor property. For compatibility with other Visual Studio controls, 
		/// Ultra controls also provide a top-level ForeColor property. When you change ForeColor of an Ultra control at design-time, 
		/// the system sets the top-level ForeColor property, which turns around and sets the Appearance property for you. Thus, 
		/// by the time your code runs, the control's actual value has been moved into Appearance. If you write code to change the 
		/// ForeColor of the control programatically instead of at design-time, you should take the additional step of setting 
		/// the ForeColor of the appearance instance: <B>myUltraControl.Appearance.ForeColor = myNewForeColor.</B></p>
		/// </remarks>
		[EditorBrowsable( EditorBrowsableState.Never ),
		Browsable(false)]
		public override Color ForeColor
		{
			get
			{
				return base.ForeColor;
			}
			set
			{
				base.ForeColor = value;

				// This is so that the user can change the setting through code. This only effects EmbeddableEditorBase
				// when they haven't set their own Appearance.
				//
				this.Appearance.ForeColor = value;
			}
		}

		#endregion // ForeColor

		#region Cursor

		/// <summary>
		/// 	Type of cursor to display as pointer moves over the control. Returns an instance of the <see cref="Infragistics.Win.NativeCursors">NativeCursors</see> class.
		/// </summary>
		/// <remarks>
		/// <p class="body"><B>Cursor</B> is used to set the type of cursor to display when the mouse pointer moves over an UltraTextEditor control.</P>
		/// <p class="body">For backwards compatibility, you can also explicitly set the Appearance.Image property to the corresponding .Net Framework 
		/// cursor that you would like the element to display. This property uses an instance of the <see cref="Infragistics.Win.NativeCursors">NativeCursors</see> class to return the cursor appropriate for the 
		/// specified StandardCursor value.</P> 
		/// </remarks>
		[EditorBrowsable( EditorBrowsableState.Never ),
		Browsable(false)]
		public override Cursor Cursor
		{
			get
			{
				return base.Cursor;
			}
			set
			{
				base.Cursor = value;

				// This is so that the user can change the setting through code. This only effects EmbeddableEditorBase
				// when they haven't set their own Appearance.
				//
				this.Appearance.Cursor = value;
			}
		}

		#endregion // Cursor

		#endregion // Hide Some Properties


		#region OBSOLETE

		#region ResetAcceptsTab

		/// <summary>
		/// 	Resets <see cref="Infragistics.Win.UltraWinEditors.UltraTextEditor.AcceptsTab">AcceptsTab</see> to its default value.
		/// </summary>
		/// <remarks>
		/// <P>The AcceptsTab property only requires one value of bool, and therefore has no need to follow the basic
		/// pattern of an Appearance instance. However, for consistency across the set of Infragistics controls, the 
		/// API provides this method to reset the AcceptsTab property to its default value of <b>false</b>.</P>
		/// </remarks> 
		[EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetAcceptsTab()
		{
			this.AcceptsTab = false;
		}

		#endregion // ResetAcceptsTab

		#region ResetAcceptsReturn

		/// <summary>
		/// 	Resets <see cref="Infragistics.Win.UltraWinEditors.UltraTextEditor.AcceptsReturn">AcceptsReturn</see> to its default value.
		/// </summary>
		/// <remarks>
		/// <P>The AcceptsReturn property only requires one value of bool, and therefore has no need to follow the basic
		/// pattern of an Appearance instance. However, for consistency across the set of Infragistics WinControls, the 
		/// API provides this method to reset the AcceptsReturn property to its default value of <b>false</b>.</P>
		/// </remarks>
		[EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetAcceptsReturn()
		{
			this.AcceptsReturn = false;
		}

		#endregion //ResetAcceptsReturn

		#region ResetMultiline

		/// <summary>
		/// 	Resets <see cref="Infragistics.Win.UltraWinEditors.UltraTextEditor.Multiline">Multiline</see> to its default value.
		/// </summary>
		/// <remarks>
		/// <P>The Multiline property only requires one value of bool, and therefore has no need to follow the basic
		/// pattern of an Appearance instance. However, for consistency across the set of Infragistics WinControls, the 
		/// API provides this method to reset the Multiline property to its default value of <b>false</b>.</P>
		/// </remarks>
		[EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetMultiline()
		{
			this.Multiline = false;
			// Elements are dirtied even when the value was already false and the setter did
			// nothing.
			this.mainElement.DirtyChildElements();
		}

		#endregion //ResetMultiline

		#region ResetPasswordChar

		/// <summary>
		/// 	Resets <see cref="Infragistics.Win.UltraWinEditors.UltraTextEditor.PasswordChar">PasswordChar</see> to its default value.
		/// </summary>
		/// <remarks>
		/// <P>The PasswordChar property only requires one value of char, and therefore has no need to follow the basic
		/// pattern of an Appearance instance. However, for consistency across the set of Infragistics WinControls, the 
		/// API provides this method to reset the PasswordChar property to its default value of no character.</P>
		/// </remarks>
		[EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetPasswordChar()
		{
			this.PasswordChar = (char)0;
			this.mainElement.DirtyChildElements();
		}

		#endregion //ResetPasswordChar

		#region ResetScrollbars

		/// <summary>
		/// 	Resets <see cref="Infragistics.Win.UltraWinEditors.UltraTextEditor.Scrollbars">Scrollbars</see> to its default value.
		/// </summary>
		/// <remarks>
		/// <P>The Scrollbars property only requires one ScrollBars value, and therefore has no need to follow the basic
		/// pattern of an Appearance instance. However, for consistency across the set of Infragistics controls, the 
		/// API provides this method to reset the Scrollbars property to its default value of <b>None</b>.</P>
		/// </remarks>
		[EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetScrollbars()
		{
			// The field is set directly, so no Scrollbars property change notice is raised.
			this.scrollBars = ScrollBars.None;
			this.mainElement.DirtyChildElements();
		}

		#endregion //ResetScrollbars

		#region ResetWordWrap

		/// <summary>
		/// 	Resets <see cref="Infragistics.Win.UltraWinEditors.UltraTextEditor.WordWrap">WordWrap</see> to its default value.
		/// </summary>
		/// <remarks>
		/// <P>The WordWrap property only requires one value of bool, and therefore has no need to follow the basic
		/// pattern of an Appearance instance. However, for consistency across the set of Infragistics controls, the 
		/// API provides this method to reset the WordWrap property to its default value of <b>true</b>.</P>
		/// </remarks>
		[EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetWordWrap()
		{
			this.WordWrap = true;
			this.mainElement.DirtyChildElements();
		}

		#endregion //ResetWordWrap

		#endregion // OBSOLETE



		#region Base Class Overrides

		#region CreateEditorWithText

		/// <summary>
		/// 	Creates an instance of an EditorWithText class.
		/// 	This is used by base classes to create the editor for this control instance.
		/// </summary>
		/// <returns>A new instance of EditorWithText</returns>
		protected override EditorWithText CreateEditorWithText()
		{
			return new EditorWithText();
		}

		/// <summary>
		/// 	Creates an instance of an EditorWithText class.
		/// 	This is used by base classes to create the editor for this control instance.
		/// </summary>
		/// <returns>A new instance of EditorWithText</returns>
		protected override EditorWithText CreateEditorWithText( EmbeddableEditorOwnerBase owner )
		{
			return new EditorWithText( owner );
		}
		#endregion // CreateEditorWithText

		#region CreateOwner

		/// <summary>
		/// Creates an instance of an EmbeddableEditorOwner class.
		/// This is used by base classes to create the editor owner for this control instance.
		/// </summary>		
		/// <returns>A new instance of EditorWithTextOwner</returns>
        protected override EmbeddableEditorOwnerBase CreateOwner()
		{
			return new EditorWithTextOwner( this );
		}
		#endregion // CreateOwner

		#endregion // Base Class Overrides
        
	}

	/// <summary>
	/// 	Embeddable editor control owner. Derives from <see cref="EmbeddableEditorOwnerBase">EmbeddableEditorOwnerBase</see> 
	/// 	and provides the editor with property value and appearance information.
	/// </summary>
	public class EditorWithTextOwner : TextEditorControlOwnerBase
	{
		#region Constructor

		/// <summary>
		/// 	This is a constructor. It takes an UltraTextEditor instance as a parameter.
		/// </summary>
		/// <param name="control"></param>
		public EditorWithTextOwner( UltraTextEditor control ) : base( control )
		{
			// Null is rejected here, though the base constructor has already taken the control.
			if ( control == null )
				throw new System.ArgumentException(SR.GetString("LE_V2_Exception_3") );

			this.control = control;
			this.editor = control.ControlEditor;
		}

		#endregion Constructor
		
		#region Private/Internal Members

		UltraTextEditor control = null;
		EditorWithText editor = null;
		#endregion Private/Internal Members

		#region GetPasswordChar
		/// <summary>
		/// 	Called to retrieve the character used to mask characters in a password. 
		/// </summary>
		/// <param name="ownerContext"></param>
		/// <param name="passwordChar"></param>
		/// <returns>
		/// 	True if the password char should be used; otherwise, false.
		/// </returns>
		public override bool GetPasswordChar( object ownerContext, out char passwordChar )
		{
			passwordChar = control.PasswordChar;
			// Always true; a zero character from the default PasswordChar reaches the editor as
			// is.
			return true;
		}
		#endregion // GetPasswordChar

		#region WrapText
		/// <summary>
		/// 	Indicates whether multiline controls should wrap text across lines.
		/// </summary>
		/// <param name="ownerContext"></param>
		/// <returns></returns>
		public override bool WrapText( object ownerContext )
		{
			return control.WordWrap;
		}

		#endregion // WrapText

		#region DrawAsActive
		/// <summary>
		/// Called to determine whether the embeddable element 
		/// should be drawn in an active state.
		/// </summary>
		public override DefaultableBoolean DrawAsActive( object ownerContext )
		{
			// When in design mode, it should
			// always return true.
			//
			if ( DesignMode )
				return DefaultableBoolean.True;

			// Return false when they are disabled.
			//
			if ( ! control.Enabled )
				return DefaultableBoolean.False;

			// If the are always in edit mode, then jsut check if our control or ui element
			// has focus in addition to the designmode flag.
			//
			if ( control.AlwaysInEditMode && control.DisplayStyle != EmbeddableElementDisplayStyle.Default )
			{
				if ( control.ContainsFocus )
					return DefaultableBoolean.True;

                // If the control is always in edit mode, we still want to make sure to check
                // the mouse status.
                //
				UltraTextEditorUIElement element = control.UIElement;
				if ( null != element )
				{
                    if ( element.IsMouseOverElement )
                        return DefaultableBoolean.True;
                    else
                        return DefaultableBoolean.False;
				}
			}

		    UltraTextEditor.GetParentForm( control );

            // With a non-default display style, a control on an inactive form is drawn inactive.
            if ( control.DisplayStyle != EmbeddableElementDisplayStyle.Default && ! Utilities.IsControlOnActiveForm(control) )
                return DefaultableBoolean.False;
        
            // Default leaves the choice to the editor.
            return DefaultableBoolean.Default;
		}
		#endregion // DrawAsActive

		#region GetTextBoxScrollBars
		/// <summary>
		/// 	Indicates which scroll bars should appear on the control when <see cref="Infragistics.Win.TextEditorControlOwnerBase.WrapText">WrapText</see> 
		/// 	returns False; that is, when the multiline control is not wrapping its text.
		/// </summary>
		/// <param name="ownerContext">An opaque object representing the editing context on which to evaluate the property. </param>
		/// <returns>
		/// One of the ScrollBars enum values - indicating the scrollbars to use.
		/// </returns>
		/// <remarks>
		/// <p class="body">When a multiline control is not wrapping its text (<B>WrapText</B> method returns False), it may need to display horizontal and/or vertical scroll bars, according to the direction in which 
		/// the text extends. <B>GetTextBoxScrollBars</B> provides this information. The return type is System.Windows.Forms.ScrollBars.
		/// </p>
		/// </remarks>
		public override ScrollBars GetTextBoxScrollBars( object ownerContext )
		{
			return control.Scrollbars;
		}
		#endregion // GetTextBoxScrollBars

		#region IsKeyMapped

		/// <summary>
		/// Returns if the specified key is one recognized by the control. 
		/// </summary>
		/// <param name="keyData"></param>
		/// <returns></returns>
		/// <remarks>
		/// If the method returns false the key will be generated as specified
		/// otherwise it event will be bubbled up and the parent control will
		/// cancel the default behavior and process the specified key.
		/// </remarks>
		public override bool IsKeyMapped( Keys keyData, EmbeddableUIElementBase element ) 
		{
			// If the textbox is in multiline mode and AcceptsTab is set to true, then we have to 
			// allow tabs to go to the textbox so they can be inserted into the textbox.
			//
			if ( keyData == Keys.Tab &&
				control.AcceptsTab && control.Multiline )
			{
				return false;
			}

			// Otherwise Tab and Shift+Tab are mapped so the control can move focus.
			if ( keyData == Keys.Tab || keyData == ( Keys.Shift | Keys.Tab ) )
			{
				return true;
			}
            else if ( keyData == Keys.Return && 
				control.Multiline && control.AcceptsReturn )
			{
				return false;
			}
			// This is a special case. If we return true for space then none of the editor keyactionmapping will
			// get executed.
			//
			else if ( keyData == Keys.Space ) 
			{
				return false;
			}
			
			// next see if the control is mapped to the specificied key
			//
			return control.InternalIsInputKey( keyData );

		}
		#endregion // IsKeyMapped
	}	
}
