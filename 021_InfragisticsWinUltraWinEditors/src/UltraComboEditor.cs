using System;
using System.Drawing;
using Infragistics.Shared;
using System.ComponentModel;
using System.Windows.Forms;
using Infragistics.Win;
using Infragistics.Shared.Serialization;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// A dual user/programmatic interface control, which displays a dropdown list of 
	/// items for the user to select from, embedded within an entry field control.
	/// </summary>
	/// <remarks>
	/// <seealso cref="UltraComboEditorDesigner"/>
	/// <seealso cref="UltraComboEditorUIElement"/>
	/// <seealso cref="EditorWithCombo" />
	/// <seealso cref="EditorWithComboUIElement" />
	/// <seealso cref="ValueList" />
	/// </remarks>

    [LicenseProvider(typeof(UltraLicenseProvider))]
    [UltraLicense("UltraComboEditor")]
    [ToolboxBitmap(typeof(UltraComboEditor))]
    [DefaultProperty("Text")]
	[Designer(typeof(UltraComboEditorDesigner))]
    [DefaultEvent("ValueChanged")]
    public class UltraComboEditor : TextEditorControlBase, IProvidesEmbeddableEditor, IUltraLicensedComponent
    {
		private const UIElementBorderStyle	defaultBorderStyle				= UIElementBorderStyle.Default;
		private const int					defaultMaxLength				= 32767;
		private const ButtonAlignment		defaultDropDownButtonAlignment	= ButtonAlignment.Default;
		private const DropDownListAlignment defaultDropDownListAlignment	= DropDownListAlignment.Default;
		private const ButtonDisplayStyle	defaultDropDownButtonDisplayStyle = ButtonDisplayStyle.Always;
		private const ValueListSortStyle	defaultSortStyle				= ValueListSortStyle.Default;
		private const DropDownStyle			defaultDropDownStyle			= DropDownStyle.Default;
		private const UIElementButtonStyle	defaultButtonStyle				= UIElementButtonStyle.Default;
        private const EmbeddableElementDisplayStyle    defaultDisplayStyle  = EmbeddableElementDisplayStyle.Default;
		private const bool					defaultAlwaysInEditMode			= false;
		private const bool					defaultNullable					= false;
		internal const int					defaultControlWidth				= 144;
        internal const int                  defaultControlHeight            = 21;
		
		private bool itemAppearanceCreated = false;

		private bool autoComplete = false;

		private bool hasMRUList;
		private int maxMRUItems;
		internal int cachedSelectedIndex = -1;
		private bool suppressSelectionChanged = false;
		private AppearanceHolder buttonAppearance = null;
		private ButtonAlignment dropdownButtonAlignment = ButtonAlignment.Default;
		private ButtonDisplayStyle dropdownButtonDisplayStyle = ButtonDisplayStyle.Always;
		private DropDownStyle dropdownStyle = DropDownStyle.Default;
		private object[] mruList = null;
		private ValueList valueList = null;
		private UIElementButtonStyle buttonStyle = UIElementButtonStyle.Default;
		
		#region EditorForCombo
		/// <summary>
		/// Called by intrinsic control when it needs a text editor instance.
		/// </summary>
		/// <returns>A text editor instance.</returns>
        protected override EditorWithText CreateEditorWithText()
        {
            return new EditorWithCombo();
        }
		
		/// <summary>
		/// Called by intrinsic control when it needs a text editor instance
		/// with a given owner.
		/// </summary>
		/// <param name="owner">Usually the intrinsic control.</param>
		/// <returns>A text editor instance.</returns>
        protected override EditorWithText CreateEditorWithText( EmbeddableEditorOwnerBase owner )
        {
            return new EditorWithCombo( owner );
        }
		
		/// <summary>
		/// Creates the editor's owner.
		/// </summary>
		/// <returns>An EditorWithComboOwner.</returns>
        protected override EmbeddableEditorOwnerBase CreateOwner()
        {
            return new EditorWithComboOwner( this );
        }

		/// <summary>
		/// Gets the EditorWithCombo instance.
		/// </summary>
		protected internal EditorWithCombo EditorWithCombo
		{
			get
			{
				return this.ControlEditor as EditorWithCombo;
			}
		}  
		
		/// <summary>
		/// Gets the EditorWithCombo instance provided to other owners.
		/// </summary>
		protected internal EditorWithCombo EditorWithComboCopy
		{
			get
			{
				return this.ProvidedEditor as EditorWithCombo;
			}
		}
		#endregion //EditorForCombo
		
		#region UIElement
		/// <summary>
		/// Returns the top-level element used to draw the control
		/// </summary>
		protected override ControlUIElementBase ControlUIElement
		{
			get
			{
				return (UltraComboEditorUIElement)this.mainElement;
			}
		}
		#endregion //UIElement
		
		#region Events
		
		#region SelectionChangeCommitted

		/// <summary>
		/// Occurs after when the user makes a selection when the control is in EditMode. Selection is commited as soon as the user selects a 
		/// row in dropdown, unlike the SelectionChange event which gets fired after a selection when the control exits EditMode.
		/// </summary>
		[LocalizedDescription("LD_UltraComboEditor_E_SelectionChangeCommitted")]
        public event EventHandler SelectionChangeCommitted;
		#endregion //SelectionChangeCommitted

		#region SelectionChanged

		/// <summary>
		/// Occurs when the control exits EditMode after a selection was made by the user.
		/// </summary>
		[LocalizedDescription("LD_UltraComboEditor_E_SelectionChanged")]
        public event EventHandler SelectionChanged;
		#endregion //SelectionChanged

		
		#region BeforeDropDown

		/// <summary>
		/// This event is fired before the DropDown List is initialized to be displayed.
		/// </summary>
		[LocalizedDescription("LD_UltraComboEditor_E_BeforeDropDown")]
        public event CancelEventHandler BeforeDropDown;
		#endregion //BeforeDropDown

		#region AfterDropDown

		/// <summary>
		/// This event is fired after the DropDown List is displayed.
		/// </summary>
		[LocalizedDescription("LD_UltraComboEditor_E_AfterDropDown")]
        public event EventHandler AfterDropDown;
		#endregion //AfterDropDown

		#region AfterCloseUp

		/// <summary>
		/// This event is fired after the DropDown List is closed.
		/// </summary>
		[LocalizedDescription("LD_UltraComboEditor_E_AfterCloseUp")]
        public event EventHandler AfterCloseUp;
		#endregion //AfterCloseUp
		
		#endregion //Events
		
		#region Constructor

		private bool hasNeverEnteredEditModeBefore = true;

		/// <summary>
		/// Creates an instance of the control
		/// </summary>
		public UltraComboEditor() : base()
		{
			// Protect against the license manager that cannot find the provider
			// for this class type.
			//
			try
			{
				// Construction does not fail when the license provider's file cannot be found. In
				// that case the license stays null.
				this.license = LicenseManager.Validate( typeof(UltraComboEditor), this ) as UltraLicense;
			}
			catch (System.IO.FileNotFoundException)
			{
			}

			// Selectable lets the control take focus, which starts edit mode in OnGotFocus.
			this.SetStyle(ControlStyles.Selectable,  true); 

			// These setters go through ValueList, which is created lazily here. They compare
			// against the current values, and the range check in MaxDropDownItems passes for the
			// default of 8.
			this.DropDownListWidth = DefaultDropDownListWidth;
			this.MaxDropDownItems = this.DefaultMaxDropDownItems;

			this.DropDownListAlignment = DropDownListAlignment.Default;

			this.maxMRUItems = DefaultMaxMRUItems;
			this.hasMRUList = DefaultHasMRUList;

			// The main element must exist before anything reads UIElement or calls
			// SafeDirtyChildElements.
			this.mainElement = new UltraComboEditorUIElement( this );

			// wire up the editor events
			this.EditorWithCombo.SelectionChangeCommitted += this.SelectionChangeCommittedEventHandler;
			this.EditorWithCombo.SelectionChanged += this.SelectionChangedEventHandler;
			this.EditorWithCombo.BeforeDropDown += this.BeforeDropDownEventHandler;
			this.EditorWithCombo.AfterCloseUp += this.AfterCloseUpEventHandler;
			this.EditorWithCombo.AfterDropDown += this.AfterDropDownEventHandler;
		}


		#endregion Constructor
		
		#region Base Class Overrides

		#region OnCreateControl
		///<summary>
		/// This method is overriden to wire up the property change notifications and
		/// attach the value list to the editor.
		///</summary>
		/// <remarks>
		/// <p class="note">
		///	<b>Note:</b> When consuming or overriding this method in a derived class please make sure to call the base class version in your code.
		///</p>
		/// </remarks>
		protected override void OnCreateControl()
		{
			// Subscribed here rather than in the constructor, so that property changes made while
			// constructing and initializing the control do not reach the handler.
			this.PropertyChanged += this.PropertyChangedHandler;

			// Size the control to its font before base creation lays out the elements.
			this.AutoSizeControl();
			base.OnCreateControl();

			// Attach the valuelist to the editor with combo.
			//
			( (IValueList)this.ValueList ).Activate( this.EditorWithCombo );

			this.ValueList.ListChanged += new ValueListChangedEventHandler(this.ValueList_ListChanged);
		}
		#endregion // OnCreateControl

		#region Dispose
		/// <summary>
		/// Disposes off the object.
		/// </summary>
		/// <param name="disposing">Determines whether the object is being disposed or finalized. When true, the object is being disposed and not finalized.</param>
		protected override void Dispose( bool disposing )
		{
			// Dispose off the valuelist. We shouldn't just dispose it, but also remove the event handlers.
			// Base calls dispose on the editor only and not on the valuelist, so that's why we need to do it here.
			//
			if ( null != this.valueList && ! this.ValueList.Disposed )
				this.ValueList.ListChanged -= new ValueListChangedEventHandler( this.ValueList_ListChanged );

			if ( null != this.valueList )
			{
				this.valueList.Dispose( );
				this.valueList = null;
			}

			// Base disposes the editor, so the value list is handled first, while the editor is
			// still alive.
			base.Dispose(disposing);
		}
		#endregion // Dispose

		#region IsInputKey
		
		/// <summary>
		/// Determines whether the specified key is an input key for this control.
		/// </summary>
		protected override bool IsInputKey(Keys keyData)
		{
			// Only in Default style is Tab claimed as an input key, so that OnEditorKeyDown can
			// exit edit mode before moving focus. All other keys are left to the editor to decide.
			if ( this.DropDownStyle == DropDownStyle.Default )
			{
				if (keyData == Keys.Tab || 
					keyData == ( Keys.Tab | Keys.Shift ) )
					return true;
			}

			return this.EditorWithCombo.IsInputKey( keyData );
		}
		#endregion //IsInputKey
		
		#region OnGotFocus
		/// <summary>
		/// Overridden. Invoked when the control gets the focus.
		/// </summary>
		/// <param name="e">A System.EventArgs that contains the event data.</param>
		protected override void OnGotFocus( EventArgs e )
		{
			base.OnGotFocus( e );

			// Set while tab navigation is moving focus, so that passing through the control does
			// not start editing.
			if ( this.dontEnterEditModeOnFocus )
				return;

			if (!this.EditorWithCombo.IsInEditMode)
			{
				// Edit mode needs the editor element. If it has not been created yet, focus is
				// taken without entering edit mode.
				EditorWithComboUIElement textUIElement = this.UIElement.GetDescendant(typeof(EditorWithComboUIElement)) as EditorWithComboUIElement;
				if (textUIElement != null)
					this.EditorWithCombo.EnterEditMode(textUIElement);
			}

			if (this.EditorWithCombo.IsInEditMode && this.EditorWithCombo.CanFocus)
			{
				// If the editor cannot take keyboard focus, edit mode is left at once, so the
				// control is not left editing with no focus in the editor.
				if (!this.EditorWithCombo.Focus())
				{
					this.EditorWithCombo.ExitEditMode(true, true);
				}
			}
		}
		#endregion OnGotFocus

		#region OnKeyDown
		/// <summary>
		/// Performs actions in response to keyboard events.
		/// </summary>
		/// <param name="e">A KeyEventArgs that contains the event data.</param>
		/// <remarks>
		/// <p class="note">
		///	<b>Note:</b> When consuming or overriding this method in a derived class please make sure to call the base class version in your code.
		///</p>
		/// </remarks>
		protected override void OnKeyDown(KeyEventArgs e)
		{
			// Base raises the public KeyDown event first, so a handler can mark the key handled
			// and stop the forwarding below.
			base.OnKeyDown(e);

			if (e.Handled)
				return;
			// An editable combo handles this in OnEditorKeyDown, so this is only
			// for the drop-down list mode.
			if (this.DropDownStyle == DropDownStyle.DropDownList && this.IsInputKey(e.KeyData))
				this.Owner.RaiseKeyDown(e);
			
		}
		#endregion OnKeyDown
		
		#region OnKeyPress

		/// <summary>
		/// Invoked when a key is pressed while the control has focus.
		/// </summary>
		/// <param name="e">A KeyPressEventArgs that contains the event data.</param>
		/// <remarks>
		/// <p class="note">
		///	<b>Note:</b> When consuming or overriding this method in a derived class please make sure to call the base class version in your code.
		///</p>
		/// </remarks>
		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			base.OnKeyPress(e);

			if (e.Handled)
				return;
			// An editable combo handles this in the editor, so this is only
			// for the drop-down list mode.
			if (this.DropDownStyle == DropDownStyle.DropDownList)
				this.Owner.RaiseKeyPress(e);
		}

		#endregion OnKeyPress
		
		#endregion Base Class Overrides
		
		#region Public Methods
		#region FindString

		/// <summary>
		/// Returns the index of the first item in the combo box that contains the passed in string.
		/// </summary>
		/// <param name="s">String to search for.</param>
		/// <returns>The index of the first item in the combo box that starts with the passed in string.</returns>
		public virtual int FindString(string s)
		{
			return this.ValueList.FindString( s );
		}
		#endregion //FindString

		#region FindString(string s, int startIndex)
		/// <summary>
		/// Returns the first index of the combo box item that starts with the string you passed.
		/// </summary>
		/// <param name="s">String to search for.</param>
		/// <param name="startIndex">The zero-based index of the item before the first item to be searched. Set to -1 to search from the beginning of the control.</param>
		/// <returns>The index of the first item in the combo box that starts with the specified string.</returns>
		public virtual int FindString(string s, int startIndex)
		{
			return this.ValueList.FindString( s, startIndex );
		}
		#endregion //FindString

		#region FindStringExact
		/// <summary>
		/// Finds the index of the first combo box item which exactly matches the passed in string.
		/// </summary>
		/// <param name="s">String to search for.</param>
		/// <returns>The index of the first item in the combo box that matches the specified string.</returns>
		public virtual int FindStringExact(string s)
		{
			return this.ValueList.FindStringExact( s );
		}
		#endregion //FindStringExact

		#region FindStringExact(string s, int startIndex)
		/// <summary>
		/// Finds the index of the first combo box item that matches the string you passed.
		/// </summary>
		/// <param name="s">String to search for.</param>
		/// <param name="startIndex">The zero-based index of the item before the first item to be searched. Set to -1 to search from the beginning of the control.</param>
		/// <returns>The index of the first item in the combo box that matches the specified string.</returns>
		public virtual int FindStringExact(string s, int startIndex)
		{
			return this.ValueList.FindStringExact( s, startIndex );
		}
		#endregion // FindStringExact	

		#region GetItemHeight
		/// <summary>
		/// Gets the height, in pixels, of the item specified at the specified Index
		/// </summary>
		/// <param name="index">The index of the item whose height you desire.</param>
		/// <returns>The height, in pixels, of the specified item.</returns>
		public int GetItemHeight(int index)
		{
			return this.ValueList.GetItemHeight( index );
		}
		#endregion //GetItemHeight

		#region GetItemText
		/// <summary>
		/// Returns the string representation of the specified object.
		/// </summary>
		/// <param name="item">Object you want the string for.</param>
		/// <returns>String representation of the specified object.</returns>
		public string GetItemText(object item)
		{
			return this.ValueList.GetItemText( item );
		}
		#endregion // GetItemText	

		#region ResetMRUList
		/// <summary>
		/// Resets the MRU items.
		/// </summary>
		public void ResetMRUList( )
		{
			this.mruList = null;
		}
		#endregion //ResetMRUList	
    
		#region DropDown()
		/// <summary>
		/// Forces the appearance of dropped down state on the editor of this combo box.
		/// </summary>
		public bool DropDown()
		{
			// Focus the combo so that the focus/key events are coming into the combo
			// and in turn going to the editor which is the one that's handling them when the combo is
			// in the edit mode.
			//
			this.Focus( );

			if ( ! this.EditorWithCombo.IsInEditMode )
				return false;

			return this.EditorWithCombo.DropDown( );
		}
		#endregion //DropDown()
    
		#region CloseUp()

		/// <summary>
		/// Hides the dropdown list if it is visible.
		/// </summary>
        public void CloseUp()
        {
			// Outside edit mode no list can be open, so there is nothing to close.
			if ( ! this.EditorWithCombo.IsInEditMode )
				return;

			this.EditorWithCombo.CloseUp( );
        }
		#endregion //CloseUp()
		#endregion Public Methods

		#region Public Properties
		
		#region Items
		/// <summary>
		/// Gets the collection of items contained in the control. 
		/// </summary>
		[ LocalizedCategory("LC_Data")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[LocalizedDescription("LD_UltraComboEditor_P_Items")]
        public virtual ValueListItemsCollection Items
		{
            get { return this.ValueList.ValueListItems; }
		}
		#endregion // Items	
		
		#region MaxDropDownItems
		/// <summary>
		/// Gets/sets the maximum number of items displayed in the dropdown list at any one time. If
		/// the number of rows is greater than MaxDropDownItems a vertical scroll bar will
		/// appear.
		/// </summary>
		[LocalizedDescription("LD_UltraComboEditor_P_MaxDropDownItems")]
		[LocalizedCategory("LC_Appearance")]
		public int MaxDropDownItems
		{
			get
			{
				return this.ValueList.MaxDropDownItems;
			}
			
			set
			{
				if ( value != this.ValueList.MaxDropDownItems )
				{
					// Allowed range is 1 to 100. The range check runs only when the value differs,
					// so setting the current value again never throws.
					if ( value < 1 || value > 100 )
						throw new ArgumentOutOfRangeException( SR.GetString( "LE_V2_Exception_14" ), value, SR.GetString( "LE_V2_Exception_15" ) );

					this.ValueList.MaxDropDownItems = value;
					this.NotifyPropChange( PropertyID.MaxDropDownItems ); 
				}
			}
		}
		#endregion // MaxDropDownItems
		
		#region DropDownButtonDisplayStyle
		/// <summary>
		/// Gets/sets when the control displays the dropdown button.
		/// </summary>
		[LocalizedDescription("LD_UltraComboEditor_P_ButtonDisplayStyle")]
		[LocalizedCategory("LC_Appearance")]
		public ButtonDisplayStyle DropDownButtonDisplayStyle
		{
			get { return this.dropdownButtonDisplayStyle; }
			set
			{
				// The control's field and both editors can differ, because OnAfterEnterEditMode
				// pushes values lazily. The editors are updated on their own condition, and change
				// notification depends only on the field.
				if ( value != this.EditorWithCombo.ButtonDisplayStyle )
				{
					this.EditorWithCombo.ButtonDisplayStyle = value;
					// The copy given to other owners must match the control's own editor.
					this.EditorWithComboCopy.ButtonDisplayStyle = value;
				}

				if ( dropdownButtonDisplayStyle != value )
				{
					dropdownButtonDisplayStyle = value;

					this.SafeDirtyChildElements( );

                    NotifyPropChange(PropertyID.DropDownButtonDisplayStyle);
				}
			}
		}
		#endregion //DropDownButtonDisplayStyle	

		#region ButtonStyle
		/// <summary>
		/// Returns or sets a value that determines whether the dropdown button has a flat or three dimensional appearance.
		/// </summary>
        [LocalizedCategory("LC_Appearance")]
		[LocalizedDescription("LD_UltraComboEditor_P_ButtonStyle")]
        public UIElementButtonStyle ButtonStyle
        {
            get { return this.buttonStyle; }
            set 
            {
                if (buttonStyle != value)
                {
                    this.buttonStyle = value;

                    this.SafeDirtyChildElements( );

                    NotifyPropChange(PropertyID.ButtonStyle);
                }
            }
        }
		#endregion //ButtonStyle

		#region DropDownButtonAlignment
		/// <summary>
		/// Gets/sets the alignment of the dropdown button of the combo box.
		/// </summary>
		[LocalizedDescription("LD_UltraComboEditor_P_ButtonAlignment")]
		[LocalizedCategory("LC_Appearance")]
		public ButtonAlignment DropDownButtonAlignment
		{
			get 
			{ 
				return this.dropdownButtonAlignment; 
			}

			set
			{
				if ( value != this.EditorWithCombo.ButtonAlignment )
				{
					this.EditorWithCombo.ButtonAlignment = value;
					this.EditorWithComboCopy.ButtonAlignment = value;
				}

				if ( this.dropdownButtonAlignment != value )
				{
					this.dropdownButtonAlignment = value;

					this.SafeDirtyChildElements( );

                    NotifyPropChange(PropertyID.DropDownButtonAlignment);
				}
			}
		}
		#endregion //DropDownButtonAlignment	

		#region DropDownListAlignment

		/// <summary>
		/// Gets/sets the alignment of the dropdown list relative to the editor to which it is attached.
		/// </summary>
		[LocalizedDescription("LD_UltraComboEditor_P_DropDownListAlignment")]
		[LocalizedCategory("LC_Appearance")]
		public DropDownListAlignment DropDownListAlignment
		{
			get
			{
				return this.ValueList.DropDownListAlignment;
			}

			set
			{
				if ( this.ValueList.DropDownListAlignment != value)
				{
					this.ValueList.DropDownListAlignment = value;

					// An open list keeps its old placement, so it is closed to apply the new one
					// on the next drop-down.
					if( this.EditorWithCombo.IsDroppedDown )
					{
						this.EditorWithCombo.CloseUp( );
					}

					this.NotifyPropChange( PropertyID.DropDownListAlignment );
				}
			}
		}

		#endregion // DropDownListAlignment

		#region DropDownListWidth
		/// <summary>
		/// Gets/sets the width of the dropdown list.
		/// </summary>
		/// <remarks>
		/// <p class="body">
		/// For dropdown list to have the width of the element to which it is attached set the DropDownListWidth property to -1.
		/// </p>
		/// </remarks>
		///
		[ LocalizedCategory("LC_Behavior")]
		[LocalizedDescription("LD_UltraComboEditor_P_DropDownListWidth")]
		public int DropDownListWidth
		{
			get
			{
				return this.ValueList.DropDownListWidth;
			}

			set
			{
				if ( this.ValueList.DropDownListWidth != value )
				{
					// -1 means the list matches the width of the element it hangs from. 0 is the
					// default. Values below -1 are rejected.
					if ( value < -1 )
						throw new ArgumentException(SR.GetString("LE_V2_Exception_2") );

					this.ValueList.DropDownListWidth = value;

					if( this.EditorWithCombo.IsDroppedDown )
					{
						this.EditorWithCombo.CloseUp();
					}

					this.NotifyPropChange( PropertyID.DropDownListWidth );
				}

			}
		}
		#endregion // DropDownListWidth

		#region SortStyle

		/// <summary>
		/// Gets/sets the style in which the items are sorted in the control.
		/// </summary>
		[ LocalizedDescription("LD_UltraComboEditor_P_SortStyle")]
		[ LocalizedCategory("LC_Behavior")]
		public virtual ValueListSortStyle SortStyle
		{
			get
			{
				return this.ValueList.SortStyle;
			}

			set
			{
				if ( this.ValueList.SortStyle != value )
				{
					// Close before re-sorting, so an open list is not showing items whose order is
					// changing under it.
					if( this.EditorWithCombo.IsDroppedDown )
					{
						this.EditorWithCombo.CloseUp( );
					}

					this.ValueList.SortStyle = value;

                    NotifyPropChange(PropertyID.SortStyle);

				}
			}
		}

		#endregion // SortStyle
        #region DropDownStyle

		/// <summary>
		/// Determines whether the user can type into the edit area or only pick items from the list.
		/// </summary>
		[ LocalizedCategory("LC_Behavior")]
		[LocalizedDescription("LD_UltraComboEditor_P_DropDownStyle")]
		public virtual DropDownStyle DropDownStyle
		{
			get
			{
				return this.dropdownStyle;
			}
			
			set
			{
				if( this.dropdownStyle != value )
				{
					this.dropdownStyle = value;

					// No editor field is changed here. The new style takes effect through redrawn
					// elements and the mode checks in the key, text and value paths.
					this.SafeDirtyChildElements( );

                    NotifyPropChange(PropertyID.DropDownStyle);
				}
			}
		}
		#endregion // DropDownStyle

		#region HasMRUList
		/// <summary>
		/// Gets/sets whether the control supports an MRU list of text
		/// </summary>
		[LocalizedCategory("LC_Behavior")]
		[LocalizedDescription("LD_UltraComboEditor_P_HasMRUList")]
		public virtual bool HasMRUList
		{
			get
			{
				return this.hasMRUList;
			}

			set
			{
				if ( value != this.EditorWithCombo.HasMRUList )
				{
					this.EditorWithCombo.HasMRUList = value;
					this.EditorWithComboCopy.HasMRUList = value;
				}

				if ( this.hasMRUList != value )
				{
					this.hasMRUList = value;

                    NotifyPropChange(PropertyID.HasMRUList);
				}
			}
		}
		#endregion //HasMRUList	

		#region MRUList

		/// <summary>
		/// This property manages the set/get of the MRU item list.
		/// </summary>
		[LocalizedCategory("LC_Data")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[EditorAttribute(typeof(MRUListUIEditor), typeof(System.Drawing.Design.UITypeEditor))]
		[TypeConverter( typeof( MRUListTypeConverter ) )]
		[LocalizedDescription("LD_UltraComboEditor_P_MRUList")]
		public virtual object[]  MRUList
		{
			get
			{
				return this.mruList;
			}

			set
			{
				// This compares against the editor's list, not the field, so assigning the
				// editor's current list is ignored. The value is stored only in the field and
				// reaches the editor on the next entry into edit mode.
				if ( this.EditorWithCombo.MRUList != value )
				{
					this.mruList = value;
					
					this.NotifyPropChange( PropertyID.MRUList );
				}
			}
		}
		#endregion // MRUList
        
		#region MaxMRUItems
		/// <summary>
		/// Gets/sets how many MRU values can be held.
		/// </summary>
		[LocalizedCategory("LC_Behavior")]
		[LocalizedDescription("LD_UltraComboEditor_P_MaxMRUItems")]
		public virtual int MaxMRUItems
		{
			get
			{
				return this.maxMRUItems;
			}

			set
			{
				if ( value != this.EditorWithCombo.MaxMRUItems  )
				{
					this.EditorWithCombo.MaxMRUItems = value;
					this.EditorWithComboCopy.MaxMRUItems = value;
				}

				if ( this.maxMRUItems != value )
				{
					this.maxMRUItems = value;
					this.NotifyPropChange( PropertyID.MaxMRUItems );
				}
			}
		}
		#endregion //MaxMRUItems

		#region UIElement
		/// <summary>
		/// UIElement accessor; use this to get to the main UIElement.
		/// </summary>
		[Browsable(false)]
		public UltraComboEditorUIElement UIElement
		{
			get
			{
                return this.mainElement as UltraComboEditorUIElement;
			}
		}

		#endregion UIElement

		#region ValueList
		/// <summary>
		/// Returns a ValueList object. Lazy creates the instance if necessary.
		/// </summary>
		protected internal virtual ValueList ValueList
		{
			get
			{
				if ( this.valueList == null )
					this.valueList = new ValueList( );

				// This is reassigned on every access, so the list always gets its MRU items from
				// the current editor.
				this.valueList.MRUListProvider = this.EditorWithCombo;

				return this.valueList;
			}

		}
		#endregion // ValueList	

		#region DefaultSize
		/// <summary>
		/// Returns the initial size of the control.
		/// </summary>
		[ Browsable ( false ) ]
		protected override Size DefaultSize 
		{ 
			get{ return new Size( EditorWithTextDropDownControlBase.defaultDropDownBasedControlWidth, 
				EditorWithTextDropDownControlBase.defaultDropDownBasedControlHeight ); }
		}
		#endregion DefaultSize

        #region AutoComplete
        /// <summary>
        /// Determines if inline completion of the content displayed in the edit area should occur.
        /// </summary>
        [ LocalizedCategory("LC_Behavior")]
        [LocalizedDescription("LD_UltraComboEditor_P_AutoComplete")]
        public bool AutoComplete
        {
            get { return this.autoComplete; }
            set
            {
                if (value != autoComplete)
                {
                    this.autoComplete = value;
                    this.NotifyPropChange(PropertyID.AutoComplete);
                }
            }
        }
        #endregion //AutoComplete

        EmbeddableEditorBase IProvidesEmbeddableEditor.Editor
        {
            get
            {
                // The cast always succeeds, because this class implements the interface, so this
                // always returns ProvidedEditor.
                IProvidesEmbeddableEditor ithis = this as IProvidesEmbeddableEditor;
                return ithis != null ? this.ProvidedEditor : null;
            }
        }
		
		#endregion // Public Properties

		#region Non-Browsable Public Properties

		#region Text

		/// <summary>
		/// Gets or sets the textual representation of the control
		/// </summary>
		[LocalizedDescription("LD_UltraComboEditor_P_Text")]
		[LocalizedCategory("LC_Data")]
		[Bindable(true)]
		public override string Text
		{
			get
			{
				if ( !this.EditorWithCombo.IsInEditMode )
					return this.GetText( );
				
				return this.EditorWithCombo.CurrentEditText;
			}
			set
			{
				bool changed = false;
				int oldCachedSelectedIndex = this.cachedSelectedIndex;

				try
				{
					// An unchanged text returns before changed is set, so the finally block raises
					// nothing.
					if ( value == this.GetText( ) )
						return;

					changed = true;

					// In edit mode the editor takes the text as its value, and the finally block
					// still marks Modified and notifies the property change. ValueChanged is left
					// to the editor's own path.
					if ( this.EditorWithCombo.IsInEditMode )
					{
						this.EditorWithCombo.Value = value;
						return; 
					}

					// Map the text to an item index first, because the text written next depends
					// on whether a match was found.
					this.SynchronizeSelectedIndex( value );

					// DropDownList style cannot show text that is not an item, so unmatched text
					// blanks the control. For example, setting "abc" when no item displays "abc"
					// leaves Text empty and SelectedIndex at -1.
					if (this.DropDownStyle == DropDownStyle.DropDownList && this.cachedSelectedIndex == -1)
						this.SetText( string.Empty );
					else
						this.SetText( value );
				}
				finally
				{
					// This runs even after the early return for edit mode, so Modified and the
					// property notification apply in both paths.
					if ( changed )
					{
						this.Modified = true;

						// Only fire the ValueChanged event if IsInEditMode is false.
						//
						if ( !this.EditorWithCombo.IsInEditMode )
						{
							this.FireValueChanged( new EventArgs( ) );

							this.OnTextChanged( new EventArgs( ) );

							// SelectionChanged fires only when the text mapped to a different
							// item, or to or from no item.
							if ( oldCachedSelectedIndex != this.cachedSelectedIndex )
								this.FireSelectionChanged( new EventArgs( ) );
						}
							
						this.NotifyPropChange( PropertyID.Text);	

						this.SafeDirtyChildElements();
					}
				}
			}
		} 
		#endregion //Text

		#region Value
		/// <summary>
		/// Returns or sets the current value associated with this editor.
		/// </summary>
		[Bindable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		[Description("Gets/sets the control's current value")]
		[Category("Data")]
		public object Value 
		{
			get
			{
				// In edit mode the editor holds the live value, but while it is still entering
				// edit mode its value is not yet in place, so the cached state below is used
				// instead. An invalid edit value reads as null rather than raising.
				if ( this.EditorWithCombo.IsInEditMode && 
					!this.EditorWithCombo.IsEnteringEditMode )
				{
					// if in edit mode return the value of the embedded editor
					return this.EditorWithCombo.IsValid ? 
						this.EditorWithCombo.Value : null;
				}

				// Resolve the selection lazily. When no item is cached, the current text is
				// matched against the list. A match is cached so the next read skips the lookup.
				// Text that matches no item is returned as the value itself, except in
				// DropDownList style, where free text never counts as a value.
				this.VerifySelectedIndex( ref this.cachedSelectedIndex );

				if ( cachedSelectedIndex == -1 )
				{
					if ( this.DropDownStyle == DropDownStyle.DropDownList )
						return null;

					string text = this.GetText() ;

					// Don't parse the text in the designer.
					// 
					if ( this.DesignMode || text == null )
					{
						return text;
					}

					IValueList valueList = this.ValueList;

					if ( null != valueList )
					{
						int selectedIndex = -1;

						valueList.GetValue( text, ref selectedIndex );

						if ( selectedIndex == -1 )
							return text;

						// This getter caches the match as a side effect, so reading Value can
						// change SelectedIndex as seen later.
						cachedSelectedIndex = selectedIndex; 
					}
					else
						return text;
				}

				// The cached index is known to be valid here, either from earlier or from the
				// lookup just above.
				return this.SelectedItem.DataValue;
			}

			set
			{
				// This compares references, so boxed value types that are equal still go through
				// the full update below.
				if ( value == this.Value )
					return;

				string oldText = this.GetText();
				int oldCachedSelectedIndex = this.cachedSelectedIndex;

				// Clearing with null or DBNull is a no-op only when there is no selection and no
				// text. If there is text but no selection, the control is still cleared and events
				// still fire.
				if ( null == value || System.DBNull.Value == value )
				{
					// Nothing to do if there is no selection and no text already.
					//
					if ( oldCachedSelectedIndex == -1 && oldText.Length == 0 )
						return;
				}

				// In edit mode the editor owns the value, and its own value-changed path updates
				// the cache and fires events. Doing that here as well would raise them twice.
				if ( this.EditorWithCombo.IsInEditMode ) 
				{
					this.EditorWithCombo.Value = value;
					return;
				}

				// The index comes from the data value, not the display text. A value that is not
				// in the list leaves it at -1.
				this.cachedSelectedIndex = this.GetIndexFromDataValue( value );
				
				// Pass in the value into the SynchronizeText to avoid the subsequent lookup
				// for the value.
				//
				this.SynchronizeText( value );

				this.SafeDirtyChildElements();

				// ValueChanged always fires here. TextChanged and SelectionChanged fire only when
				// their state actually moved.
				this.FireValueChanged( new EventArgs( ) );

				if ( oldText != this.GetText() )
					this.OnTextChanged( new EventArgs( ) );

				if ( oldCachedSelectedIndex != this.cachedSelectedIndex )
					this.FireSelectionChanged( new EventArgs( ) );

				this.NotifyPropChange( PropertyID.Value );
			}
		}
		#endregion Value

		#region SelectedItem
		/// <summary>
		/// Gets/sets the currently selected ValueListItem in the control.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public ValueListItem SelectedItem
		{
			// While entering edit mode, the editor's index may not be set up yet, so the cache is
			// used until the transition ends.
			get
			{
				// Only return SelectedItem of the embedded editor if it is not making a transition
				// into edit mode
				if ( this.EditorWithCombo.IsInEditMode && 
					!this.EditorWithCombo.IsEnteringEditMode )
				{
					int selectedIndex = this.EditorWithCombo.SelectedIndex;

					// The editor reports -1 for no selection, and that maps to null rather than an
					// index error.
					return selectedIndex == -1 ? null : this.Items[ selectedIndex ];
				}

				// Since the cached selectedindex might have 'aged' (i.e. if the underlying items collection
				// changed) check to make sure the index is still valid
				//
				this.VerifySelectedIndex( ref this.cachedSelectedIndex );

				if ( this.cachedSelectedIndex == -1 )
					return null;

				return Items[ this.cachedSelectedIndex ];
			}

			set
			{
				int oldValue = this.cachedSelectedIndex;

				string oldText = this.GetText();


				// An item not found in Items gives -1, so assigning a foreign item clears the
				// selection.
				int newValue = value == null ?  - 1 : this.Items.IndexOf( value );

				if ( this.EditorWithCombo.IsInEditMode && 
					!this.EditorWithCombo.IsEnteringEditMode )	
				{
					this.EditorWithCombo.SelectedIndex = newValue;
					return;
				}

                // If value is null just clear the selection
				if ( value == null )
                {
                    // Clearing an already empty selection returns early, so it raises no events
                    // and sends no notifications.
                    if ( this.cachedSelectedIndex != -1 )
                        this.cachedSelectedIndex = -1;
                    else
                        return;
                }
                else
		    		this.cachedSelectedIndex = this.Items.IndexOf( value );

				this.SynchronizeText();

				// ValueChanged and SelectionChanged fire together only when the index moved.
				// Reselecting the same item only redraws and notifies the property.
				if ( oldValue != this.cachedSelectedIndex )
				{
					this.FireValueChanged( new EventArgs( ) );
					this.FireSelectionChanged( new EventArgs( ) );

					if ( oldText != this.GetText() )
						this.OnTextChanged( new EventArgs( ) );
				}

				SafeDirtyChildElements();

				this.NotifyPropChange( PropertyID.SelectedItem );
			}
		}
		#endregion // SelectedItem

		#region SelectedIndex

		/// <summary>
		/// Gets/sets the index of the item that is currently selected in the combo box.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public int SelectedIndex
		{
			get
			{
				// Until the editor has entered edit mode once, its SelectedIndex has not been
				// synchronized from the cache, so the cache stays authoritative.
				if ( this.EditorWithCombo.IsInEditMode && 
						 !this.EditorWithCombo.IsEnteringEditMode &&
					     !this.hasNeverEnteredEditModeBefore )
					return this.EditorWithCombo.SelectedIndex;

				return this.cachedSelectedIndex;
			}

			set
			{
				// This has no IsEnteringEditMode check, unlike the getter, so a set made during
				// the transition goes to the editor.
				if ( this.EditorWithCombo.IsInEditMode )
				{
					this.EditorWithCombo.SelectedIndex = value;
					return;
				}

				if ( value == this.cachedSelectedIndex ) 
					return;

				int oldValue = this.cachedSelectedIndex;
				string oldText = this.GetText();


                // Only set the cached selected index if the value passed in is valid.
				int newValue = value;

				// Out-of-range values, such as -5 or Count, become -1, so an invalid index clears
				// the selection instead of throwing.
				this.VerifySelectedIndex( ref newValue );

				this.cachedSelectedIndex = newValue;

				this.SynchronizeText();

				// The comparison uses the verified value. Setting an invalid index while nothing
				// is selected therefore changes nothing and raises no events.
				if ( oldValue != cachedSelectedIndex )
				{
					this.FireValueChanged( new EventArgs( ) );
					this.FireSelectionChanged( new EventArgs( ) );
					
					if ( oldText != this.GetText() )
						this.OnTextChanged( new EventArgs( ) );
				}

				SafeDirtyChildElements();

				this.NotifyPropChange( PropertyID.SelectedIndex);
			}
		}
		#endregion // SelectedIndex
		
		#region ButtonStyleResolved
		internal UIElementButtonStyle ButtonStyleResolved
		{
			get
			{	
				// Default resolves to the XP command-button look. Any explicit style is used as
				// given.
				if (this.buttonStyle == UIElementButtonStyle.Default)
					return UIElementButtonStyle.WindowsXPCommandButton;

				return this.buttonStyle;

			}
		}
		#endregion //ButtonStyleResolved

		#endregion Non-Browsable Public Properties

		#region Public ResetXXX Methods

		#region ResetDropDownListWidth
		/// <summary>
		/// Clear the value of the DropDownListWidth property
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetDropDownListWidth()
		{
			this.DropDownListWidth = DefaultDropDownListWidth;
		}
		#endregion //ResetDropDownListWidth

		#region ResetDropDownButtonAlignment
		/// <summary>
		/// Clear the value of the DropDownButtonAlignment property
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetDropDownButtonAlignment()
		{	
			this.DropDownButtonAlignment = ButtonAlignment.Default;
		}
		#endregion //ResetDropDownButtonAlignment

		#region ResetDropDownListAlignment
		/// <summary>
		/// Clear the value of the DropDownListAlignment
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetDropDownListAlignment()
		{
			this.DropDownListAlignment = DropDownListAlignment.Default;
		}
		#endregion //ResetDropDownListAlignment

		#region ResetDropDownButtonDisplayStyle
		/// <summary>
		/// Clear the value of the DropDownButtonDisplayStyle property
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetDropDownButtonDisplayStyle()
		{
			// This writes the field directly, without the setter, so neither editor is updated and
			// no property change is sent. Both editors pick up the value on the next entry into
			// edit mode.
			this.dropdownButtonDisplayStyle=  ButtonDisplayStyle.Always;

			this.SafeDirtyChildElements( );
		}
		#endregion //ResetDropDownButtonDisplayStyle

		#region ResetButtonStyle
		/// <summary>
		/// Clear the value of the ButtonStyle property
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetButtonStyle()
		{
			// This bypasses the setter, so no property change is sent.
			this.buttonStyle = UIElementButtonStyle.Default;

			this.SafeDirtyChildElements( );
		}
		#endregion //ResetButtonStyle

		#region ResetMaxDropDownItems
		/// <summary>
		/// Clear the value of the MaxDropDownItems
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetMaxDropDownItems()
		{
			this.MaxDropDownItems = this.DefaultMaxDropDownItems;
		}
		#endregion //ResetMaxDropDownItems

		#region ResetSortStyle
		/// <summary>
		/// Clear the value of the SortStyle property
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetSortStyle()
		{
			this.SortStyle = ValueListSortStyle.Default;
		}
		#endregion //ResetSortStyle

		#region ResetDropDownStyle
		/// <summary>
		/// Clear the value of the DropDownStyle property
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetDropDownStyle()
		{
			this.DropDownStyle = DropDownStyle.Default;

			this.SafeDirtyChildElements( );
		}
		#endregion //ResetDropDownStyle

		#region ResetHasMRUList
		/// <summary>
		/// Clear the value of the HasMRUList property
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetHasMRUList()
		{
			this.HasMRUList = this.DefaultHasMRUList;
		}
		#endregion //ResetHasMRUList

		#region ResetMaxMRUItems
		/// <summary>
		/// Clear the value of the MaxMRUItems property
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetMaxMRUItems()
		{
			this.MaxMRUItems = this.DefaultMaxMRUItems;
		}
		#endregion //ResetMaxMRUItems

		#region ResetAutoComplete
        /// <summary>
        /// Resets the value of the <see cref="AutoComplete"/> property.
        /// </summary>
        /// <seealso cref="UltraComboEditor.AutoComplete"/>
		[ EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetAutoComplete()
		{
			// This bypasses the setter, so no property change is sent and the control is not
			// redrawn.
			this.autoComplete = false;
		}
		#endregion // ResetAutoComplete
    
		#endregion //Public ResetXXX Methods
		
		#region Protected Methods
		#region ShouldSerializeXXXXX Methods

		/// <summary>
		/// Returns true if DropDownListWidth has been set to a non-default value
		/// </summary>
		protected bool ShouldSerializeDropDownListWidth() 
		{ 
			return this.DropDownListWidth != DefaultDropDownListWidth; 
		}

		/// <summary>
		/// Returns true if DropDownButtonAlignment has been set to a non-default value
		/// </summary>
		protected bool ShouldSerializeDropDownButtonAlignment() 
		{ 
			return this.dropdownButtonAlignment != ButtonAlignment.Default; 
		}

		/// <summary>
		/// Returns true if DropDownListAlignment has been set to a non-default value
		/// </summary>
		protected bool ShouldSerializeDropDownListAlignment() 
		{ 
			return this.DropDownListAlignment != DropDownListAlignment.Default; 
		}

		/// <summary>
		/// Returns true if DropDownButtonDisplayStyle has been set to a non-default value
		/// </summary>
		protected bool ShouldSerializeDropDownButtonDisplayStyle() 
		{ 
			return this.dropdownButtonDisplayStyle != ButtonDisplayStyle.Always; 
		}

		/// <summary>
		/// Returns true if ButtonStyle has been set to a non-default value
		/// </summary>
		protected bool ShouldSerializeButtonStyle()
		{
			return this.buttonStyle != UIElementButtonStyle.Default;
		}

		/// <summary>
		/// Returns true if Items.Count is greater than 0 ( designer )
		/// </summary>
		protected virtual bool ShouldSerializeItems() 
		{ 
			return this.Items.Count > 0; 
		}

		/// <summary>
		/// Returns true if MaxDropDownItems has been set to a non-default value
		/// </summary>
		protected bool ShouldSerializeMaxDropDownItems() 
		{ 
			return this.MaxDropDownItems != this.DefaultMaxDropDownItems; 
		}

		/// <summary>
		/// Returns true if SortStyle has been set to a non-default value
		/// </summary>
		protected bool ShouldSerializeSortStyle() 
		{ 
			return this.SortStyle != ValueListSortStyle.Default;
		}

		/// <summary>
		/// Returns true if DropDownStyle has been set to a non-default value
		///</summary>
		protected bool ShouldSerializeDropDownStyle()
		{
			return this.dropdownStyle != DropDownStyle.Default;
		}

		/// <summary>
		/// Returns true if HasMRUList has been set to a non-default value
		///</summary>
		protected bool ShouldSerializeHasMRUList()
		{
			return this.hasMRUList != this.DefaultHasMRUList;
		}

		/// <summary>
		/// Returns true if MaxMRUItems has been set to a non-default value
		///</summary>
		protected bool ShouldSerializeMaxMRUItems()
		{
			return this.maxMRUItems != this.DefaultMaxMRUItems;
		}

		/// <summary>
		/// Returns true if MRUList has been set to a non-default value
		/// </summary>
		protected bool ShouldSerializeMRUList()
		{
			return this.mruList != null && this.mruList.Length > 0;
		}
		#endregion //ShouldSerializeXXXXX Methods

		#region InternalOnLeave
		/// <summary>
		/// Invokes the OnLeave method.
		/// </summary>
		internal void InternalOnLeave()
		{
			this.OnLeave( new EventArgs() );
		}
		#endregion //InternalOnLeave

		#region SynchronizeEditorProperties
		/// <summary>
		/// Called when the editor needs to be synchronized prior to an action from the control.
		/// </summary>
		protected internal virtual void SynchronizeEditorProperties( )
		{
			this.EditorWithComboCopy.ButtonAlignment = this.EditorWithCombo.ButtonAlignment;
			this.EditorWithComboCopy.ButtonDisplayStyle = this.EditorWithCombo.ButtonDisplayStyle;
			this.EditorWithComboCopy.HasMRUList = this.EditorWithCombo.HasMRUList;
			this.EditorWithComboCopy.MaxMRUItems = this.EditorWithCombo.MaxMRUItems;
		}
		#endregion SynchronizeEditorProperties
		
		#region Private/Internal Methods

		#region GetValueListItemDisplayString

		internal string GetValueListItemDisplayString( ValueListItem item )
		{
			if ( null == item )
				return string.Empty;

			// Blank display text falls back to the data value's string form, with null and DBNull
			// both giving an empty string.
			if ( item.DisplayText == null || item.DisplayText == string.Empty )
				// Handles DBNull.Value as well as null to convert to string.Empty
				//
				return Infragistics.Shared.Serialization.Utils.ConvertToString( item.DataValue, true );


			return item.DisplayText;
		}

		#endregion // GetValueListItemDisplayString

		#region VerifySelectedIndex
		internal void VerifySelectedIndex( ref int newValue )
		{
			// The valid range is -1 to Count-1. With 3 items, 3 becomes -1 and -2 becomes -1,
			// while 0 to 2 are kept.
			if ( newValue < -1 || newValue > this.Items.Count - 1 )
				newValue = -1;
			
			return;
		}
		#endregion // VerifySelectedIndex

		#region GetIndexFromDataValue

		internal int GetIndexFromDataValue( object dataValue )
		{
			IValueList valueList = this.ValueList;

			// ValueList never returns null, so this guard never triggers as the code stands.
			if ( null == valueList )
				return -1;

			int index = -1;

			// The list fills index with the matching item's position, or leaves it at -1 when no
			// item holds this data value.
			valueList.GetText( dataValue, ref index );

			return index;
		}

		#endregion // GetIndexFromDataValue	

        #region SynchronizeText
        internal void SynchronizeText()
        {
            this.SynchronizeText(null);
        }
        #endregion //SynchronizeText

        #region SynchronizeText
        internal void SynchronizeText( object currentValue )
        {
			IValueList valueList = this.ValueList; 

			if ( null == valueList )
                return;

            // The text comes from the item at the cached index, or is empty when nothing is
            // selected.
            string text = (this.cachedSelectedIndex == -1) ? string.Empty : valueList.GetText(this.cachedSelectedIndex);

            if (this.DropDownStyle == DropDownStyle.Default)
            {
                // Use the editor's formatted text for values that are not in the list.
                //
                if(this.cachedSelectedIndex == -1 && currentValue != null)
                    text = this.EditorWithCombo.DataValueToText(currentValue, this.Owner, null);
            }
            else if (this.cachedSelectedIndex == -1 && currentValue is string)
            {
                text = string.Empty;
            }

            this.SetText(text);
        }
        #endregion //SynchronizeText

		#region SynchronizeSelectedIndex
		internal void SynchronizeSelectedIndex( string newText )
		{
			// Null text is treated as empty, so the lookup matches an item whose text is empty, if
			// there is one.
			if ( newText == null )
				newText = string.Empty;
			
			IValueList valueList = this.ValueList; 
			
			if ( null == valueList )
				return;

			int cachedSelectedIndex = -1;

			valueList.GetValue( newText, ref cachedSelectedIndex );
			
			this.cachedSelectedIndex = cachedSelectedIndex;

		}
		#endregion //SynchronizeSelectedIndex	

		#region SafeDirtyChildElements
		// Helper method to check if the UIElement is null
		//
		internal void SafeDirtyChildElements( )
		{
			// Property setters run from the constructor before mainElement exists, so the redraw
			// is skipped then.
			if ( this.UIElement != null )
				this.UIElement.DirtyChildElements( true );
		}
		#endregion //SafeDirtyChildElements	
    
		#region HasSelectedItemDataValueChanged		
		internal bool HasSelectedItemDataValueChanged( int lastSelectedIndex ) 
		{
			// An index of -1 or one past the end counts as a null data value, so a removed item
			// compares as no selection.
			object lastDataValue = lastSelectedIndex == -1 || lastSelectedIndex >= this.Items.Count ? null : this.Items[ lastSelectedIndex ].DataValue;
			object newDataValue = this.cachedSelectedIndex == -1 || this.cachedSelectedIndex >= this.Items.Count ? null : this.Items[ this.cachedSelectedIndex ].DataValue;

			return lastDataValue != newDataValue;
		}
		#endregion //HasSelectedItemDataValueChanged
		#endregion // Private/Internal Methods
		#endregion //Protected Methods
	
        #region Appearance

        /// <summary>
        /// Gets/sets the appearance object which controls how the text of the items are displayed when they are not in the drop down list.
        /// </summary>
        [LocalizedDescription("LD_UltraComboEditor_P_ItemAppearance")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        [LocalizedCategory("LC_Appearance")]
        public AppearanceBase ItemAppearance
        {
            get
            {
				// Hook into the value list's notifications only once.
				//
				if ( ! this.itemAppearanceCreated )
				{
					this.itemAppearanceCreated = true;
					this.ValueList.SubObjectPropChanged += new PropChangeEventHandler( this.SubObjectPropChangeHandler );
				}

				return this.ValueList.Appearance;
            }

            set
            {
                if ( value != this.ValueList.Appearance )
                {
					// Detach from the list before replacing the appearance, then attach again.
					// Setting it before any read leaves one handler attached and sets the flag, so
					// a later read does not add a second.
					if ( this.itemAppearanceCreated )
						this.ValueList.SubObjectPropChanged -= new PropChangeEventHandler( this.SubObjectPropChangeHandler );
					
					this.ValueList.Appearance = value;

					this.ValueList.SubObjectPropChanged += new PropChangeEventHandler( this.SubObjectPropChangeHandler );
                }
            }
        }

        /// <summary>
        /// Clears the item appearance.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Advanced)]
        public void ResetItemAppearance()
        {
            if(this.HasItemAppearance)
                this.ItemAppearance.Reset();
        }

		/// <summary>
		/// Clears all the items in the combo or list box
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public virtual void ResetItems( )
		{
			this.Items.Clear( );
		}

        /// <summary>
        /// Indicates if the ItemAppearance property has been set or has a reference.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public bool HasItemAppearance
        {
            get
            {
                // This reads ItemAppearance, which hooks the list's notifications as a side
                // effect.
                return null != this.ItemAppearance;
            }
        }
		
		/// <summary>
		/// Returns true if ItemAppearance should be serialized.
		/// </summary>
		protected bool ShouldSerializeItemAppearance()
		{
			return this.HasItemAppearance && this.ItemAppearance.ShouldSerialize();
		}

        /// <summary>
        /// Resolves the appearance of the items.
        /// </summary>
        /// <param name="appearance">References a structure that will receive the resolved aggregate appearance data.</param>
        /// <param name="requestedProps">References an AppearancePropFlags enumeration that specifies the properties that will be retrieved.</param>
        public void ResolveItemAppearance(ref AppearanceData appearance, ref AppearancePropFlags requestedProps)
        {
			// Explicit item settings are merged first. Each default below applies only when a
			// property is still requested and unset.
			if( this.ValueList.HasAppearance )
			    this.ValueList.Appearance.MergeData(ref appearance, ref requestedProps);

			//BackColor
			if ( 0 != (requestedProps & AppearancePropFlags.BackColor) && !appearance.HasPropertyBeenSet(AppearancePropFlags.BackColor) ) 				
			{	
				appearance.BackColor = SystemColors.Window;
				// Clearing the flag marks the property as resolved, so later resolution steps
				// leave it alone.
				requestedProps &= ~AppearancePropFlags.BackColor;
			}
			
			//BackColorDisabled
			if ( 0 != (requestedProps & AppearancePropFlags.BackColorDisabled) && !appearance.HasPropertyBeenSet(AppearancePropFlags.BackColorDisabled) ) 				
			{	
				appearance.BackColorDisabled = SystemColors.Window;
				requestedProps &= ~AppearancePropFlags.BackColorDisabled;
			}

			//ForeColor
			if ( 0 != (requestedProps & AppearancePropFlags.ForeColor) && !appearance.HasPropertyBeenSet(AppearancePropFlags.ForeColor) ) 				
			{	
				appearance.ForeColor = SystemColors.ControlText;
				requestedProps &= ~AppearancePropFlags.ForeColor;
			}

			//ForeColorDisabled
			if ( 0 != (requestedProps & AppearancePropFlags.ForeColorDisabled) && !appearance.HasPropertyBeenSet(AppearancePropFlags.ForeColorDisabled) ) 				
			{	
				appearance.ForeColorDisabled = SystemColors.ControlDark;
				requestedProps &= ~AppearancePropFlags.ForeColorDisabled;
			}

			//BorderColor
			if ( 0 != (requestedProps & AppearancePropFlags.BorderColor) && !appearance.HasPropertyBeenSet(AppearancePropFlags.BorderColor)  ) 				
			{	
				appearance.BorderColor = SystemColors.WindowText;
				requestedProps &= ~AppearancePropFlags.BorderColor;
			}

			//TextHAlign
			if ( 0 != (requestedProps & AppearancePropFlags.TextHAlign) && !appearance.HasPropertyBeenSet(AppearancePropFlags.TextHAlign) ) 				
			{	
				appearance.TextHAlign = HAlign.Left;
				requestedProps &= ~AppearancePropFlags.TextHAlign;
			}

			//TextVAlign
			if ( 0 != (requestedProps & AppearancePropFlags.TextVAlign) && !appearance.HasPropertyBeenSet(AppearancePropFlags.TextVAlign) ) 				
			{	
				appearance.TextVAlign = VAlign.Middle;
				requestedProps &= ~AppearancePropFlags.TextVAlign;
			}

			//ImageHAlign
			if ( 0 != (requestedProps & AppearancePropFlags.ImageHAlign) && !appearance.HasPropertyBeenSet(AppearancePropFlags.ImageHAlign) ) 				
			{	
				appearance.ImageHAlign = HAlign.Left;
				requestedProps &= ~AppearancePropFlags.ImageHAlign;
			}

			//ImageVAlign
			if ( 0 != (requestedProps & AppearancePropFlags.ImageVAlign) && !appearance.HasPropertyBeenSet(AppearancePropFlags.ImageVAlign) ) 				
			{	
				appearance.ImageVAlign = VAlign.Middle;
				requestedProps &= ~AppearancePropFlags.ImageVAlign;
			}	

            // Font properties still requested are resolved last.
            ResolveRemainingFontSettings(ref appearance, ref requestedProps);


		}

		/// <summary>
		/// Retrieves the appearance resolved for the button 
		/// </summary>
		/// <param name="appearance">References a structure that will receive the resolved aggregate appearance data.</param>
		/// <param name="requestedProps">References an AppearancePropFlags enumeration that specifies the properties that will be retrieved.</param>
		public void ResolveButtonAppearance(ref AppearanceData appearance, ref AppearancePropFlags requestedProps)
		{
			// HasButtonAppearance is true as soon as the holder exists, even if no appearance has
			// been assigned.
			if( this.HasButtonAppearance )
				this.ButtonAppearance.MergeData(ref appearance, ref requestedProps);


			//BackColor
			if ( 0 != (requestedProps & AppearancePropFlags.BackColor) && !appearance.HasPropertyBeenSet(AppearancePropFlags.BackColor) ) 				
			{	
				appearance.BackColor = SystemColors.Control;
				requestedProps &= ~AppearancePropFlags.BackColor;
			}

			//BackColorDisabled
			if ( 0 != (requestedProps & AppearancePropFlags.BackColorDisabled) && !appearance.HasPropertyBeenSet(AppearancePropFlags.BackColorDisabled) ) 				
			{	
				appearance.BackColorDisabled = SystemColors.Control;
				requestedProps &= ~AppearancePropFlags.BackColorDisabled;
			}
			
			//ForeColor
			if ( 0 != (requestedProps & AppearancePropFlags.ForeColor) && !appearance.HasPropertyBeenSet(AppearancePropFlags.ForeColor) ) 				
			{	
				appearance.ForeColor = SystemColors.ControlText;
				requestedProps &= ~AppearancePropFlags.ForeColor;
			}

			//ForeColorDisabled
			if ( 0 != (requestedProps & AppearancePropFlags.ForeColorDisabled) && !appearance.HasPropertyBeenSet(AppearancePropFlags.ForeColorDisabled) ) 				
			{	
				appearance.ForeColorDisabled = SystemColors.ControlDark;
				requestedProps &= ~AppearancePropFlags.ForeColorDisabled;
			}

			//BorderColor
			if ( 0 != (requestedProps & AppearancePropFlags.BorderColor) && !appearance.HasPropertyBeenSet(AppearancePropFlags.BorderColor)  ) 				
			{	
				appearance.BorderColor = SystemColors.ControlDark;
				requestedProps &= ~AppearancePropFlags.BorderColor;
			}

			//BorderColor3DBase
			if ( 0 != (requestedProps & AppearancePropFlags.BorderColor3DBase) && !appearance.HasPropertyBeenSet(AppearancePropFlags.BorderColor3DBase)  ) 				
			{	
				appearance.BorderColor3DBase = SystemColors.Control;
				requestedProps &= ~AppearancePropFlags.BorderColor3DBase;
			}

			//TextHAlign
			if ( 0 != (requestedProps & AppearancePropFlags.TextHAlign) && !appearance.HasPropertyBeenSet(AppearancePropFlags.TextHAlign) ) 				
			{	
				appearance.TextHAlign = HAlign.Center;
				requestedProps &= ~AppearancePropFlags.TextHAlign;
			}

			//TextVAlign
			if ( 0 != (requestedProps & AppearancePropFlags.TextVAlign) && !appearance.HasPropertyBeenSet(AppearancePropFlags.TextVAlign) ) 				
			{	
				appearance.TextVAlign = VAlign.Middle;
				requestedProps &= ~AppearancePropFlags.TextVAlign;
			}

			//ImageHAlign
			if ( 0 != (requestedProps & AppearancePropFlags.ImageHAlign) && !appearance.HasPropertyBeenSet(AppearancePropFlags.ImageHAlign) ) 				
			{	
				appearance.ImageHAlign = HAlign.Center;
				requestedProps &= ~AppearancePropFlags.ImageHAlign;
			}

			//ImageVAlign
			if ( 0 != (requestedProps & AppearancePropFlags.ImageVAlign) && !appearance.HasPropertyBeenSet(AppearancePropFlags.ImageVAlign) ) 				
			{	
				appearance.ImageVAlign = VAlign.Middle;
				requestedProps &= ~AppearancePropFlags.ImageVAlign;
			}

            ResolveRemainingFontSettings(ref appearance, ref requestedProps);

		}

        internal bool ResolveSelectedTextAppearance(ref AppearanceData appearance, ref AppearancePropFlags requestedProps)
        {
            if(this.HasAppearance)
                this.Appearance.MergeData(ref appearance, ref requestedProps);

            // The highlight look applies only when the control is focused, in a list style, with
            // the list closed. In that state the whole edit area shows as selected. Otherwise
            // false tells the caller to use normal colours.
            if(!this.Focused || this.DropDownStyle == DropDownStyle.Default || this.EditorWithCombo.IsDroppedDown)
                return false;

            // Back and fore colours are set without checking earlier settings, so highlight
            // colours override merged values.
            appearance.BackColor = SystemColors.Highlight;
            requestedProps &= ~AppearancePropFlags.BackColor;
            appearance.ForeColor = SystemColors.HighlightText;
            requestedProps &= ~AppearancePropFlags.ForeColor;

            return true;
        }

        /// <summary>
        /// Returns or sets the appearance object used to affect the button appearance.
        /// </summary>
		[LocalizedCategory("LC_Appearance")]
		[LocalizedDescription("LD_UltraComboEditor_P_ButtonAppearance")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
        public AppearanceBase ButtonAppearance
        {
            
            get
            {
                if (null == this.buttonAppearance)
                {
                    this.buttonAppearance = new AppearanceHolder();

                    this.buttonAppearance.SubObjectPropChanged += this.SubObjectPropChangeHandler;
                }

                return this.buttonAppearance.Appearance;
            }

            set
            {
                // Reassigning the same appearance still goes through while the holder has none, so
                // the first assignment always takes effect.
                if(null == this.buttonAppearance || !this.buttonAppearance.HasAppearance || value != this.buttonAppearance.Appearance )
                {
                    if( null == this.buttonAppearance)
                    {
                        this.buttonAppearance = new AppearanceHolder();

                        this.buttonAppearance.SubObjectPropChanged += this.SubObjectPropChangeHandler;
                    }

                    this.buttonAppearance.Appearance = value;
                    // This needs mainElement. The constructor creates it, so it exists for every
                    // instance.
                    this.mainElement.Invalidate();
                }
            }
        }
        
        /// <summary>
        /// Returns true if the ButtonAppearance property contains a non-null reference
        /// </summary>
		[ Browsable( false ) ]
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		public bool HasButtonAppearance
        {
            get
            {
                return null != this.buttonAppearance;
            }
        }		
		/// <summary>
		/// Determines if ButtonAppearance should be serialized for persistence (designer generated code).
		/// </summary>
		protected bool ShouldSerializeButtonAppearance()
		{
			return this.HasButtonAppearance && this.buttonAppearance.ShouldSerialize();
		}
        
        /// <summary>
        /// Clears the button appearance object.
        /// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetButtonAppearance ()
		{
			if( this.HasButtonAppearance )
			{
				this.buttonAppearance.Reset();
				this.SafeDirtyChildElements();
			}
		}

        #endregion //Appearance

        /// <summary>
        /// Method for handling SubObject prop changes
        /// </summary>
        /// <param name="propChangeInfo">PropChangeInfo object</param>
        protected override void OnSubObjectPropChanged(PropChangeInfo propChangeInfo)
        {
            // Before the handle exists, changes are ignored. OnCreateControl autosizes the control
            // at creation.
            if ( this.Created )
            {
				// Resize the control if the size of the font (or anything else that will change
				// the height of the control) has changed.
				if ( (propChangeInfo.FindPropId( AppearancePropIds.FontData ) != null) ||
					(propChangeInfo.FindPropId( AppearancePropIds.FontHeight ) != null) )
				{
					// Font changes alter the text height and therefore the control's height.
					this.AutoSizeControl();
				}

                // dirty the childelements since the notifications could come from 
                // separate sources
                //
                this.SafeDirtyChildElements( );

                if ( propChangeInfo.PropId is AppearancePropIds )
                    this.AutoSizeControl( );

                // An item appearance change is passed on under its own property id, so listeners
                // see which appearance property changed.
                if ( propChangeInfo.Source == this.valueList &&
                    propChangeInfo.Trigger != null &&
                    propChangeInfo.Trigger.PropId is AppearancePropIds )
                {
                    this.NotifyPropChange( propChangeInfo.Trigger.PropId );
                }

                if ( propChangeInfo.Source == this.Appearance ||
                    propChangeInfo.Source == this.ButtonAppearance )
                {
                    // The cast through Enum is needed because PropId is typed as object.
                    if ( propChangeInfo.PropId is AppearancePropIds ) 
                        this.NotifyPropChange( (AppearancePropIds)(Enum)propChangeInfo.PropId );
                }
            }
        }

		#region Event Helpers

		#region SelectionChangeCommitted Event Helpers

		#region EventRelatedMembers

		private EventHandler			selectionChangeCommittedEventHandler	= null;
        /// <summary>
        /// Gets the handler wired to the editor's SelectionChangeCommitted event.
        /// </summary>
        protected EventHandler SelectionChangeCommittedEventHandler
		{
			get
			{
				// Delegates are created once and cached, so the instance wired in the constructor
				// stays the same.
				if ( null == this.selectionChangeCommittedEventHandler )
					this.selectionChangeCommittedEventHandler = new EventHandler( this.OnSelectionChangeCommitted );

				return this.selectionChangeCommittedEventHandler;
			}
		}

		private EventHandler			selectionChangedEventHandler	= null;
		/// <summary>
		/// Gets the handler wired to the editor's SelectionChanged event.
		/// </summary>
		protected EventHandler SelectionChangedEventHandler
		{
			get
			{
				if ( null == this.selectionChangedEventHandler )
					this.selectionChangedEventHandler = new EventHandler( this.OnSelectionChanged );

				return this.selectionChangedEventHandler;
			}
		}

		#endregion //EventRelatedMembers

		#region OnSelectionChangeCommitted
		///<summary>
		///   Called after when the user makes a selection when the control is in EditMode. Selection is commited as soon as the user selects a row in dropdown, unlike the SelectionChange event which gets fired after a selection when the control exits EditMode.
		///</summary>
		///
		/// <remarks>
		/// <p class="note">
		///	<b>Note:</b> When consuming or overriding this method in a derived class please make sure to call the base class version in your code.
		///</p>
		/// </remarks>
		protected virtual void OnSelectionChangeCommitted( object sender, EventArgs args )
		{
			this.FireSelectionChangeCommitted( args );
		}
		#endregion	//OnSelectionChangeCommitted
		#region FireSelectionChangeCommitted
		///<summary>
		///   Called when the SelectionChangeCommitted event needs to be fired.
		///</summary>
		///
		/// <remarks>
		/// <p class="note">
		///	<b>Note:</b> When consuming or overriding this method in a derived class please make sure to call the base class version in your code.
		///</p>
		/// </remarks>
		protected internal virtual void FireSelectionChangeCommitted( EventArgs e )
		{
			if ( null == this.SelectionChangeCommitted )
				return;

			this.SelectionChangeCommitted(this, e);			
		}
		#endregion //FireSelectionChangeCommitted
		
		#region OnSelectionChanged
		///<summary>
		///   Called when the control exits EditMode after a selection was made by the user.
		///</summary>
		///
		/// <remarks>
		/// <p class="note">
		///	<b>Note:</b> When consuming or overriding this method in a derived class please make sure to call the base class version in your code.
		///</p>
		/// </remarks>
		protected virtual void OnSelectionChanged( object sender, EventArgs args )
		{
			// The cache takes the editor's selection when the editor reports a change, even while
			// the event is suppressed.
			this.cachedSelectedIndex = this.EditorWithCombo.SelectedIndex;

			if ( !this.suppressSelectionChanged )
				this.FireSelectionChanged( args );
		}
		#endregion	//OnSelectionChanged
		#region FireSelectionChanged
		///<summary>
		///   Called when the SelectionChanged event needs to be fired.
		///</summary>
		///
		/// <remarks>
		/// <p class="note">
		///	<b>Note:</b> When consuming or overriding this method in a derived class please make sure to call the base class version in your code.
		///</p>
		/// </remarks>
		protected internal virtual void FireSelectionChanged( EventArgs e )
		{
			if ( null == this.SelectionChanged )
				return;

			this.SelectionChanged(this, e);			
		}
		#endregion //FireSelectionChanged
		#endregion //SelectionChangeCommitted Event Helpers	

		#region OnValueChanged Override

		#region OnValueChanged
		/// <summary>
		/// Overriding to handle differently.
		/// </summary>
		/// <param name="sender">The object that sent the event.</param>
		/// <param name="args">An EventArgs that contains the event data.</param>
		protected override void OnValueChanged( object sender, EventArgs args )
		{
			// Capture the text and index before syncing, so the checks below can tell what
			// actually changed.
			string oldText = this.GetText( );
			int oldCachedIndex = this.cachedSelectedIndex;

			// if the selected index has changed on us then
			// update our cached selected index to relfect the change
			if ( this.cachedSelectedIndex != this.EditorWithCombo.SelectedIndex )
				this.cachedSelectedIndex = this.EditorWithCombo.SelectedIndex;

			// Use IsValid to determine if EditorWithCombo.Value can be retrieved
			//
			object value = this.EditorWithCombo.IsValid ? 
				this.EditorWithCombo.Value : null;


			// Handle the case where the dropdown mode is a drop down list.
			//
			if ( this.DropDownStyle == DropDownStyle.DropDownList )
			{
				// DropDownList style ties the index strictly to the value. A null or invalid value
				// means no selection, and otherwise the index is looked up from the value,
				// overriding the editor's index.
				if (value == null)
					this.cachedSelectedIndex = -1;
				else
				{
					IValueList valueList = this.ValueList;

					valueList.GetText( value, ref this.cachedSelectedIndex );
				}
			}

			// Base the synchronization of the text on the value not the new index
			this.SynchronizeText( value );

			// Only fire the event if the data value we are synchronized to is different
			// than the one we were synchronized to before.
			//
			if ( this.HasSelectedItemDataValueChanged( oldCachedIndex ) )
			{
				this.Modified = true;

				// fire the event
				this.FireValueChanged( args );
			}
			else
				if ( this.DropDownStyle == DropDownStyle.Default &&
					oldText != this.GetText( ) )
			{
				this.Modified = true;
				this.FireValueChanged( args );

			}

			// TextChanged is decided separately, so it can fire without ValueChanged.
			if ( oldText != this.GetText( ) )
			{
				this.Modified = true;

				this.OnTextChanged( new EventArgs( ) );
			}
		}
		#endregion OnValueChanged

		#endregion OnValueChanged Override


		#region OnValueListListChanged

		/// <summary>
		/// This is attached in OnCreateControl and detached in Dispose.
		/// </summary>
		private void ValueList_ListChanged( object sender, ValueListChangedEventArgs e )
		{
			try
			{
				// Items may have been removed, so clamp the cached index before using it.
				this.VerifySelectedIndex( ref this.cachedSelectedIndex );

				if ( this.cachedSelectedIndex == -1 )
					return;

				IValueList valueList = this.ValueList;
				
				if ( null != valueList )
				{
					string text = this.GetText( );
					string newText = valueList.GetText( this.cachedSelectedIndex );

					// If the item at the cached index now displays different text, the list
					// changed under the selection, for example by an insert or a sort. The
					// selection is dropped rather than pointing at the wrong item.
					if ( text != newText )
						this.cachedSelectedIndex = -1;
				}
			}
			finally
			{
				// The redraw happens on every path, including the early return for no selection.
				this.SafeDirtyChildElements( );
			}
		}
		#endregion OnValueListListChanged

		#region BeforeDropDown Helpers

		/// <summary>
		/// Called when the editor raises its BeforeDropDown event.
		/// </summary>
		protected virtual void OnBeforeDropDown( object sender, System.ComponentModel.CancelEventArgs args )
		{
			this.FireBeforeDropDown( args );
		}		
		#endregion //BeforeDropDown Helpers 
				
		#region AfterDropDown Helpers

		/// <summary>
		/// Called when the editor raises its AfterDropDown event.
		/// </summary>
		protected virtual void OnAfterDropDown( object sender, System.EventArgs args )
		{
			this.FireAfterDropDown( args );
		}		
		#endregion //AfterDropDown Helpers 

		#region AfterCloseUp Helpers
		/// <summary>
		/// Called when the editor raises its AfterCloseUp event.
		/// </summary>
		protected virtual void OnAfterCloseUp( object sender, System.EventArgs args)
		{
			this.FireAfterCloseUp( args );
		}
		#endregion //AfterCloseUp Helpers 

		#region OnBeforeExitEditMode

		/// <summary>
		/// Called before the editor exits edit mode.
		/// </summary>
		protected override void OnBeforeExitEditMode( object sender, BeforeExitEditModeEventArgs args )
		{
			// If AlwaysInEditMode is true, then cancel the whole
			// exiting of edit mode.
			//
			if ( AlwaysInEditMode )
			{
				// The exit is refused before the event is raised, so with AlwaysInEditMode
				// handlers never see BeforeExitEditMode.
				args.Cancel = true;
				return;
			}

			this.FireBeforeExitEditMode( args );

			// MRU entries are kept only when the exit goes through, so a cancelled exit keeps the
			// editor's list as the live one.
			if ( ! args.Cancel )
                this.mruList = this.EditorWithCombo.MRUList;
		}
		#endregion //OnBeforeExitEditMode

		#region OnAfterEnterEditMode
		/// <summary>
		/// Called after the editor enters edit mode.
		/// </summary>
		protected override void OnAfterEnterEditMode( object sender, EventArgs args )
		{
			// Set the MaxMRUItems count too if not set already.
			//
			if ( this.MaxMRUItems != this.EditorWithCombo.MaxMRUItems )
			{
				this.EditorWithCombo.MaxMRUItems = this.MaxMRUItems;
				this.EditorWithComboCopy.MaxMRUItems = this.MaxMRUItems;
			}

			// Set the HasMRUList too if not set already.
			//
			if ( this.HasMRUList != this.EditorWithCombo.HasMRUList )
			{
				this.EditorWithCombo.HasMRUList = this.HasMRUList;
				this.EditorWithComboCopy.HasMRUList = this.HasMRUList;
			}
			
			// Set ButtonAlignment and ButtonDisplayStyle on the editor.
			//
			if ( this.DropDownButtonAlignment != this.EditorWithCombo.ButtonAlignment )
			{
				this.EditorWithCombo.ButtonAlignment = this.DropDownButtonAlignment;
				this.EditorWithComboCopy.ButtonAlignment = this.DropDownButtonAlignment;
			}
			
			if ( this.DropDownButtonDisplayStyle != this.EditorWithCombo.ButtonDisplayStyle )
			{
				this.EditorWithCombo.ButtonDisplayStyle = this.DropDownButtonDisplayStyle;
				this.EditorWithComboCopy.ButtonDisplayStyle = this.DropDownButtonDisplayStyle;	
			}

			// copy the MRU values before update is called to make sure that the
			// MRU list is set up
			this.EditorWithCombo.MRUList = this.mruList;

			this.Update( );

			// fire the event
			this.FireAfterEnterEditMode( args );

			// From now on the SelectedIndex getter trusts the editor while it is in edit mode.
			if ( this.hasNeverEnteredEditModeBefore )
				this.hasNeverEnteredEditModeBefore = false;
		
		}
		#endregion //OnAfterEnterEditMode

		#region BeforeDropDown

		/// <summary>
		/// Call this method to fire the BeforeDropDown event.
		/// </summary>
		/// <param name="e">Cancel event args.</param>
		protected internal virtual void FireBeforeDropDown( System.ComponentModel.CancelEventArgs e )
		{
			if ( null == this.BeforeDropDown )
				return;

			this.BeforeDropDown( this, e );
		}

		/// <summary>
		/// This method is called internally when the AfterDropDown event should be raised.
		/// </summary>
		protected internal virtual void FireAfterDropDown ( EventArgs e )
		{
			if (null == this.AfterDropDown)
				return;

			this.AfterDropDown( this,e );
		}
		#endregion // BeforeDropDown

		#region FireAfterCloseUp

		/// <summary>
		/// This method is called internally when the AfterCloseUp event should be raised.
		/// </summary>
		protected internal virtual void FireAfterCloseUp( EventArgs e )
		{
			if ( null == this.AfterCloseUp )
				return;

			this.AfterCloseUp( this, e );
		}
		#endregion //FireAfterCloseUp

		#region EventManager support

		private System.ComponentModel.CancelEventHandler beforeDropDownEventHandler = null;
		private EventHandler afterDropDownEventHandler = null;
		private EventHandler afterCloseUpEventHandler = null;

		/// <summary>
		/// Gets the handler wired to the editor's BeforeDropDown event.
		/// </summary>
		protected System.ComponentModel.CancelEventHandler BeforeDropDownEventHandler
		{
			get
			{
				if ( null == this.beforeDropDownEventHandler )
					this.beforeDropDownEventHandler = new System.ComponentModel.CancelEventHandler( this.OnBeforeDropDown );

				return this.beforeDropDownEventHandler;
			}
		}

		/// <summary>
		/// Gets the handler wired to the editor's AfterDropDown event.
		/// </summary>
		protected EventHandler AfterDropDownEventHandler
		{
			get
			{
				if ( null == this.afterDropDownEventHandler )
					this.afterDropDownEventHandler = new EventHandler( this.OnAfterDropDown );

				return this.afterDropDownEventHandler;
			}
		}

		/// <summary>
		/// Gets the handler wired to the editor's AfterCloseUp event.
		/// </summary>
		protected EventHandler AfterCloseUpEventHandler
		{
			get
			{
				if ( null == this.afterCloseUpEventHandler )
					this.afterCloseUpEventHandler = new EventHandler( this.OnAfterCloseUp );

				return this.afterCloseUpEventHandler;
			}
		}

		#endregion // EventManager support

        #region OnEditorKeyDown
        /// <summary>
        /// Called when the editor embeddable element detects a KeyDown event
        /// </summary>
        /// <remarks>
        /// <p class="note">
        ///	<b>Note:</b> When consuming or overriding this method in a derived class please make sure to call the base class version in your code.
        ///</p>
        /// </remarks>
		protected override void OnEditorKeyDown( object sender, KeyEventArgs args )
		{
			// Also fire the KeyDown event on the combo.
			//
			this.OnKeyDown( args );
		
			// A handler of the combo's KeyDown event marked the key as handled, so neither the tab
			// logic nor the editor sees it.
			if ( args.Handled )
				return;

			// Pressing tab or shift-tab should immediately move focus to the 
			// correct control.
			if ( args.KeyData == Keys.Tab || 
				args.KeyData == (Keys.Tab | Keys.Shift) )
			{
				// Call ExitEditMode before setting the focus to ensure that if
				// ExitEditMode fails then we don't set the focus to some other control.
				//
				if ( this.IsInEditMode && ! this.AlwaysInEditMode)
				{
					this.ExitEditMode( );

					if ( this.IsInEditMode )
						return;
				}
				
				// Set this flag here so even if we attempt to get into edit mode by the time
				// the focus switches, the control won't be able to.
				//
				bool saveDontEnterEditModeOnFocus = this.dontEnterEditModeOnFocus;



				bool moveForward = true;

				// Shift-tab shouldn't move selection forward.
				//
				if ( (Control.ModifierKeys & Keys.Shift) == Keys.Shift )
					moveForward = false;

				// While focus moves, OnGotFocus must not put this or a re-entered control back
				// into edit mode.
				this.dontEnterEditModeOnFocus = true;
				try
				{
					// Inside a user control, focus is taken back and tab is handed to normal
					// dialog-key processing, so the container's tab order applies.
					if ( IsOnUserControl( this ) )
					{
						if ( this.Focus( ) )
							args.Handled = this.ProcessDialogKey( args.KeyData );
					}
					else
					{
						this.SetFocusToNextControl( moveForward );
					}
				}
				finally
				{
					// Restored in finally, so a throwing focus change cannot leave edit mode
					// disabled on focus.
					this.dontEnterEditModeOnFocus = saveDontEnterEditModeOnFocus;
				}

				return;
			}
			
			// With AlwaysInEditMode, other keys are not forwarded to the editor's listener.
			if ( AlwaysInEditMode )
				return;

			((IEmbeddableTextBoxListener)this.EditorWithCombo).OnKeyDown( args );
		}
		#endregion OnEditorKeyDown

		#endregion //Event Helpers

		#region DefaultXXX

		/// <summary>
		/// Gets the default width of the dropdown list.
		/// </summary>
		protected internal virtual int DefaultDropDownListWidth 
		{
			get
			{
				// 0 is the default width. -1 would instead match the element's width.
				return 0;
			}
		} 
		
		/// <summary>
		/// Gets the default value of the HasMRUList property.
		/// </summary>
		protected internal virtual bool DefaultHasMRUList
		{
			get
			{
				return false;
			}
		}

		/// <summary>
		/// Gets the default value of the MaxMRUItems property.
		/// </summary>
		protected internal virtual int DefaultMaxMRUItems
		{
			get
			{
				return 5;
			}
		}

		/// <summary>
		/// Gets the default value of the MaxDropDownItems property.
		/// </summary>
		protected internal virtual int DefaultMaxDropDownItems
		{
			get
			{
				return 8;
			}
		} 
		#endregion //DefaultXXX

        #region About
        #region License


        private Infragistics.Shared.UltraLicense license = null;

        /// <summary>
		/// Returns the 'About' information for this component.
		/// </summary>
		/// <remarks>
		/// <p class="body">To invoke the About Box at design time, click on the About property in the Properties window of an Infragistics control.</p>
		/// </remarks>
		[LocalizedCategory("LC_Design")]
		[LocalizedDescription("LD_UltraComboEditor_P_About")]
		[EditorBrowsable(EditorBrowsableState.Never)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[ParenthesizePropertyName(true)]
		[DesignOnly(true)]
        [Editor(typeof(Infragistics.Shared.AboutDialogEditor), typeof(System.Drawing.Design.UITypeEditor))]
		public object About
		{
			get 
			{
				return null;
			}
		}

		UltraLicense IUltraLicensedComponent.License
		{
			get
			{
				return this.license;
			}
		}
		#endregion //License    
    
        #endregion //About

		#region Handling Control properties to set new AppStyling ids
		// Overrode Cursor, BackColor, BackgroundImage, Font and ForeColor properties
		// and set the corresponding appearance props as well.
		//

		/// <summary>
		/// This property is not relevant for this control type.
		/// </summary>
		[EditorBrowsable( EditorBrowsableState.Never )]
		[Browsable( false )]
		public override System.Drawing.Color BackColor
		{
			get
			{
				return base.BackColor;
			}
			set
			{
				base.BackColor = value;
				// Each Control colour, image, font or cursor setter is mirrored into Appearance,
				// so the control draws through appearance resolution.
				this.Appearance.BackColor = value;
			}
		}

		/// <summary>
		/// This property is not relevant for this control type.
		/// </summary>
		[EditorBrowsable( EditorBrowsableState.Never )]
		[Browsable( false )]
		public override System.Drawing.Image BackgroundImage
		{
			get
			{
				return base.BackgroundImage;
			}
			set
			{
				base.BackgroundImage = value;
				this.Appearance.ImageBackground = value;
			}
		}

		/// <summary>
		/// This property is not relevant for this control type.
		/// </summary>
		[EditorBrowsable( EditorBrowsableState.Never )]
		[Browsable( false )]
		public override System.Drawing.Font Font
		{
			get 
			{
				return base.Font;
			}
			set 
			{
				base.Font = value;
				
				// The font is copied from base.Font after assignment, not from value, so a null
				// assignment that falls back to the inherited font is skipped.
				if ( null != base.Font )
				{
					// Update the appearance.
					//
					this.Appearance.FontData.Name			= base.Font.Name;
					this.Appearance.FontData.SizeInPoints	= base.Font.SizeInPoints;
					this.Appearance.FontData.Bold			= base.Font.Bold		? DefaultableBoolean.True : DefaultableBoolean.False;
					this.Appearance.FontData.Italic			= base.Font.Italic		? DefaultableBoolean.True : DefaultableBoolean.False;
					this.Appearance.FontData.Strikeout		= base.Font.Strikeout	? DefaultableBoolean.True : DefaultableBoolean.False;
					this.Appearance.FontData.Underline		= base.Font.Underline	? DefaultableBoolean.True : DefaultableBoolean.False;
				}
			}
		}

		/// <summary>
		/// This property is not relevant for this control type.
		/// </summary>
		[EditorBrowsable( EditorBrowsableState.Never )]
		[Browsable( false )]
		public override System.Drawing.Color ForeColor
		{
			get
			{
				return base.ForeColor;
			}
			set
			{
				base.ForeColor = value;
				this.Appearance.ForeColor = value;
			}
		}

		/// <summary>
		/// This property is not relevant for this control type.
		/// </summary>
		[EditorBrowsable( EditorBrowsableState.Never )]
		[Browsable( false )]
		public override System.Windows.Forms.Cursor Cursor
		{
			get
			{
				return base.Cursor;
			}
			set
			{
				base.Cursor = value;
				this.Appearance.Cursor = value;
			}
		}

		
		#endregion //Handling Control properties to set new AppStyling ids

		#region OnEnter
		/// <summary>
		/// Overridden. </summary>
		/// <param name="e">Event args</param>
		protected override void OnEnter( EventArgs e )
		{
			try 
			{
				// Setting SelectedIndex on the value list can come back through
				// OnSelectionChanged. The flag lets that path update the cache without raising
				// SelectionChanged for a selection the user did not make.
				this.suppressSelectionChanged = true;

                // Set the SelectedIndex on the value list so we don't fire the
                // MRU changed action.
                //
                this.ValueList.SelectedIndex = this.cachedSelectedIndex;
			}

			finally
			{
				// The flag is reset in finally, so an exception cannot leave SelectionChanged
				// muted for good.
				this.suppressSelectionChanged = false;
			}

			// The value list index must be set before base entry, which can start edit mode and
			// read it.
			base.OnEnter( e );
			
			// When the editor forces an edit mode we need to make sure that we let the
			// element reapply the appearances.
			//
			bool needToRedraw = (null != this.EditorWithCombo.ElementBeingEdited && null != this.UIElement);

			// This applies only when entry put the editor into edit mode and the UI element
			// exists.
			if (needToRedraw)
				this.UIElement.DirtyChildElements(true);
		}
		#endregion // OnEnter
	}
}
