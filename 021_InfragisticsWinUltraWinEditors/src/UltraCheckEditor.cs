using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;
using System.IO;
using System.Globalization;
using System.Resources;
using System.Drawing.Design;
using System.ComponentModel.Design;

using Infragistics.Win;
using Infragistics.Win.UltraWinEditors;
using Infragistics.Shared;


namespace Infragistics.Win.UltraWinEditors
{
	#region UltraCheckEditor

	/// <summary>
	/// A Windows Forms control for editing a group of check values in a standardized interface.
	/// </summary>
	/// <remarks>
	/// <p class="body">
	/// The CheckEditor control is a Windows Forms control that can be used to edit 
	/// two-value information in a user interface that is both simple and visually attractive.
	/// </p>
	/// <p class="body">
	/// This control can be divided into two sections: the text area, which is located at the left 
	/// or right side of the control (depending on the <b>CheckAlign</b> property), and 
	/// the interactive check box portion of the control.
	/// </p>
	/// <p class="body">
	/// The accompanying table shows the possible values of the control.
	/// </p>
	/// <p class="body">
	/// <b>CheckState</b>		<b>Value</b>
	/// U				Checked button appearance - "Indeterminate"/"Unknown" or null value.  
	///					This state is only available when the <b>ThreeState</b> property is set to true.
	/// T				Checked button appearance - True.
	/// F				Unchecked button appearance - False.
	/// </p>
	/// </remarks>
	///<example>
	/// <code language="C#">
	/// this.ultraCheckEditor1 = new Infragistics.Win.UltraWinEditors.UltraCheckEditor();
	/// this.ultraCheckEditor1.CheckedChanged += new System.EventHandler(this.ultraCheckEditor1_CheckedChanged);
	/// this.ultraCheckEditor1.BeforeCheckStateChanged += new Infragistics.Win.UltraWinEditors.CheckEditor.BeforeCheckStateChangedHandler(this.ultraCheckEditor1_BeforeCheckStateChanged);
	/// this.ultraCheckEditor1.AfterCheckStateChanged += new Infragistics.Win.UltraWinEditors.CheckEditor.AfterCheckStateChangedHandler(this.ultraCheckEditor1_AfterCheckStateChanged);
	/// this.Controls.Add(this.ultraCheckEditor1);
	/// this.ultraCheckEditor1.ThreeState = true;
	/// this.ultraCheckEditor1.Text = "Rights Assigned";
	/// this.ultraCheckEditor1.Click += new EventHandler(ultraCheckEditor1_Click);
	/// </code>
	/// </example>	
	[LicenseProvider(typeof(UltraLicenseProvider))]
	[ToolboxBitmap(typeof(UltraCheckEditor))]
	[Designer(typeof(UltraControlDesigner), typeof(System.ComponentModel.Design.IDesigner))]
	[DefaultProperty("Checked")]
	[DefaultEvent("CheckedChanged")]
	[UltraLicense("UltraCheckEditor")]
	public class UltraCheckEditor : UltraControlBase, IProvidesEmbeddableEditor, IUltraLicensedComponent
	{
		#region Member Variables

		/// <summary>
		/// Defaults used by the ShouldSerialize and Reset pairs; a property equal to its default is
		/// not written to designer code.
		/// </summary>
		private const CheckState			defaultCheckState	= CheckState.Unchecked;
		private const bool					defaultChecked		= false;
		private const ContentAlignment		defaultCheckAlign	= ContentAlignment.MiddleLeft;
		/// <summary>
		/// The first value of EditCheckStyle. ShouldSerializeStyle compares against it, so any
		/// other style is persisted.
		/// </summary>
		private const EditCheckStyle		defaultStyle		= default(EditCheckStyle);
		private const bool					defaultThreeState	= false;

		/// <summary>
		/// Returned by DefaultSize, giving a new control a size of 120 by 20 pixels.
		/// </summary>
		private static readonly int		defaultControlWidth		= 120;
		private static readonly int		defaultControlHeight	= 20;
		
		private static readonly bool	defaultUseMnemonics		= false;
		
		/// <summary>
		/// Stays null if license validation throws FileNotFoundException in the constructor;
		/// IUltraLicensedComponent.License then returns null.
		/// </summary>
		private UltraLicense  license = null;
		private	Color			transparentColor = Color.Transparent;
		private System.ComponentModel.Container components = null;

		// if checkEditor is null we will create it when the user requests it
		// and set it to the providedEditor property. This is done to avoid
		// the extra memory needed to od this in the often common case of them
		// user just programmatically using the control
		private	CheckEditor			checkEditor			= null;

		// This member will stored the editor that is proivded as a result of 
		// an IProvidesEmbeddableEditor query.
		//
		private CheckEditor			providedEditor		= null;

		/// <summary>
		/// Created lazily by SubObjectPropChangeHandler and reused, so the same delegate instance
		/// is attached to the appearance holder.
		/// </summary>
		private Infragistics.Shared.SubObjectPropChangeEventHandler	subObjectPropChangeHandler = null;

		// holds the appearance for this control.
		//
		private AppearanceHolder		appearanceHolder	= null;

		// This is the main element of the control
		//
		private UltraCheckControlUIElement   mainElement			= null;

		// control owner info
		//
		private CheckControlOwnerInfo		ownerInfo			= null;
								
		// Editor mouse event handlers
		//
		private EmbeddableMouseDownEventHandler			editorMouseDownEventHandler = null;
		
		// Field that stores the UseMnemonics property state
		//
		private	bool			useMnemonics		= defaultUseMnemonics;
		
		// Field that tracks the old checked value so we are able to
		// fire the Checked changed notification
		//
		private bool	lastCheckedValue = false;

		/// <summary>
		/// The cached check state, read and written while the internal CheckEditor is not in edit
		/// mode. In edit mode the editor's own CheckState is used instead.
		/// </summary>
		private CheckState checkState = CheckState.Unchecked;

		#endregion //Member Variables 
    
		#region Constructor		
		/// <summary>
		/// Initializes a new instance of the <see cref="UltraCheckEditor"/> class.
		/// </summary>
		public UltraCheckEditor()
		{
            // Verify the license.  (will throw an exception in the constructor if the component is not licensed)
            //            
            // Placed in a try block because calling LicenseManager.Validate causes a FileIONotFoundException
            // and attaches a debugger every time we're in UD.
            try
            {
                // Validation may throw if the component is not licensed. Only
                // FileNotFoundException is caught here; any other exception escapes the
                // constructor.
                license = LicenseManager.Validate(typeof(UltraCheckEditor), this) as UltraLicense;
            }
            catch (FileNotFoundException)
            {
            }

			// allow a transparent back color
			this.SetStyle(ControlStyles.SupportsTransparentBackColor, true );
			
			// Have VS.NET designer initialize the components since they
			// are added to the collection in the designer.
			//
			this.InitializeComponent();
		}	

		/// <summary>
		/// Creates the container that Dispose releases when disposing is true.
		/// </summary>
		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
		}

		/// <summary>
		/// Attaches the cached delegate so every hooked element shares one handler instance.
		/// </summary>
		internal void HookIntoEditorMouseEvents( EmbeddableUIElementBase element )	
		{
			// Each call adds another subscription, so hooking the same element twice attaches the
			// handler twice.
			element.MouseDown += this.EditorMouseDownEventHandler;
		}

		/// <summary>
		/// Lazily created and then reused, so every element hooked through
		/// HookIntoEditorMouseEvents gets the same delegate.
		/// </summary>
		private EmbeddableMouseDownEventHandler EditorMouseDownEventHandler
		{
			get
			{
				if ( this.editorMouseDownEventHandler == null )
					this.editorMouseDownEventHandler = new EmbeddableMouseDownEventHandler(this.Editor_MouseDown);

				return this.editorMouseDownEventHandler;
			}
		}

		/// <summary>
		/// Marks every editor mouse-down as eaten so it does not come back to this control as its
		/// own MouseDown.
		/// </summary>
		private void Editor_MouseDown( object sender, EmbeddableMouseDownEventArgs e )
		{
			// make sure we don't have an event reentrancy problem due to the
			// sender (an embeddable element) changing the state of the control and firing 
			// a MouseDown event that we shouldn't be seeing
			//
			e.EatMessage = true;
		}
		#endregion //Constructor

		#region Dispose

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// The container is released only on an explicit dispose. The editors and the main
			// element below are disposed on both paths.
			if( disposing && components != null )
				components.Dispose();

			// cleanup the editors if they were created
			//
			if ( this.checkEditor != null )
			{
				// The internal editor that holds the control's text, style, alignment and
				// appearances.
				this.checkEditor.Dispose();
				this.checkEditor = null;
			}

			// The embeddable editor handed out through the Editor property is a separate instance
			// and is disposed separately.
			if ( this.providedEditor != null )
			{
				this.providedEditor.Dispose();
				this.providedEditor = null;
			}

			// Cleanup the main element since they may be un-owned element trees
			// that are holding unmanaged resources
			//
			if ( this.mainElement != null )
			{
				// Cleared after disposal so a later access to ControlUIElement builds a new
				// element instead of using a disposed one.
				this.mainElement.Dispose();
				this.mainElement = null;
			}

			base.Dispose( disposing );
		}
		#endregion // Dispose

		#region OnGotFocus

		/// <summary>
		/// Raises the <see cref="System.Windows.Forms.Control.GotFocus"/> event.
		/// </summary>
		/// <param name="e"></param>
		protected override void OnGotFocus( EventArgs e )
		{
			// Forwards focus to the internal editor first. Reading CheckEditor creates that editor
			// if it does not exist yet.
			this.CheckEditor.Focus();

			base.OnGotFocus( e );
		}
		#endregion // OnGotFocus

		#region OnPaint
		/// <summary>
		/// Windows control OnPaint virtual function. Used to paint the control.
		/// </summary>
		/// <param name="pe">The paint event arguments.</param>
		protected override void OnPaint(PaintEventArgs pe)
		{
			base.OnPaint (pe);
		}
		#endregion

		#region ControlUIElement
		
		/// <summary>
		/// Element associated with the control
		/// </summary>
		protected override ControlUIElementBase ControlUIElement
		{
			get
			{
				// Built on first use. Setters that call ControlUIElement.DirtyChildElements
				// therefore create the element even before the control is shown.
				if ( this.mainElement == null )
				{
					this.mainElement = new UltraCheckControlUIElement( this );
				}
						
				return this.mainElement;
			}	
		}
		#endregion //ControlUIElement

		#region ProcessMnemonic
		/// <summary>
		/// Processes a mnemonic character.
		/// </summary>
		/// <param name="ch"></param>
		/// <returns>true if the given character matches any mnemonics; otherwise, false. </returns>
		protected override bool ProcessMnemonic( char ch )
		{
			// Mnemonics are ignored unless UseMnemonics is true. Other characters fall through to
			// the base handling.
			if ( this.UseMnemonics && IsMnemonic( ch, Text ) )
			{
				// The check state is toggled only when focus succeeds. If focus fails, the method
				// returns false without calling the base handler.
				if (this.Focus())
				{
					// Goes through the CheckState setter, so BeforeCheckStateChanged can still
					// cancel the change.
					this.DoCheck();
					return true;
				}
				else
					return false;
			}
			return base.ProcessMnemonic( ch );
		}
		#endregion // ProcessMnemonic

		#region OnEnabledChanged

		/// <summary>
		/// Raises the <see cref="System.Windows.Forms.Control.EnabledChanged"/> event.
		/// </summary>
		/// <param name="e"></param>
		protected override void OnEnabledChanged( EventArgs e )
		{
			base.OnEnabledChanged( e );

			// The enabled state changes how the element tree draws, so the children are rebuilt.
			if( this.UIElement != null )
				this.UIElement.DirtyChildElements( );
		}
		#endregion // OnEnabledChanged

		#region OwnerInfo
		internal EmbeddableEditorOwnerBase OwnerInfo
		{
			get
			{
				// Lazily created and kept for the life of the control. The provided editor and
				// key-up forwarding both use this same owner.
				if ( this.ownerInfo == null ) 
					this.ownerInfo = new CheckControlOwnerInfo( this );

				return this.ownerInfo;
			}			
		}
		#endregion //OwnerInfo
		
		#region Editor

		/// <summary>
		/// Returns the underlying editor
		/// </summary>
		/// <remarks>
		/// <p class="body">
		/// This property allows users who want to dervive from the underlying UltraEditor to do so directly.
		/// If setting properties on the editor directly make sure you set the EditAs
		/// to the proper datatype first before setting the ReadOnly, MaxValue, MinValue, etc.
		/// </p>
		/// <p class="body">
		/// Note: You can not directly specify the editor using the SetEditorProvider method
		/// since the editors provide by the UltraEditor are derived from our internal EmbeddableEditorBase
		/// class.
		/// </p>
		/// </remarks>
		[ DesignerSerializationVisibility (DesignerSerializationVisibility.Hidden) ]
		[ Browsable( false ), EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public EmbeddableEditorBase Editor
		{
			get
			{
				// if a check editor has not been created create one
				//
				if ( this.providedEditor == null )
				{
					// This editor is built with OwnerInfo, so it reads its value, appearance and
					// enabled state back from this control. It is separate from the internal
					// CheckEditor used for the control's own state.
					this.providedEditor = new CheckEditor( this.OwnerInfo );
				}

				return this.providedEditor;
			}
		}
		#endregion // Editor

		#region IsDesignMode
		internal bool IsDesignMode
		{
			get { return this.DesignMode; }
		}
		#endregion IsDesignMode
	
		#region CheckEditor

		/// <summary>
		/// The internal editor that backs this control's properties. It is created without an
		/// owner.
		/// </summary>
		internal CheckEditor CheckEditor
		{
			get
			{
				if ( this.checkEditor == null )
				{
					// Created lazily. Its before and after events are re-raised as this control's
					// events.
					this.checkEditor = new CheckEditor( );
					// BeforeCheckStateChanged is re-raised with the same CancelEventArgs, so a
					// handler on this control can cancel an edit made through the editor.
					this.checkEditor.BeforeCheckStateChanged += new CheckEditor.BeforeCheckStateChangedHandler(this.CheckEditor_BeforeCheckChanged);
					// After an edit through the editor, the editor's new state is copied into the
					// cached checkState and this control's change events are raised.
					this.checkEditor.AfterCheckStateChanged += new CheckEditor.AfterCheckStateChangedHandler(this.CheckEditor_AfterCheckChanged);
				}

				return this.checkEditor;
			}
		}

		#endregion CheckEditor

		#region Text
		
		/// <summary>
		/// Text assoicated with the control
		/// </summary>
		public override string Text
		{
			get
			{
				return this.CheckEditor.Text;
			}
				
			set
			{
				// Text is stored on the internal editor, not in the base Control text.
				this.CheckEditor.Text = value;

				// The text width changes the layout, so the child elements are rebuilt.
				this.ControlUIElement.DirtyChildElements( true );
			}
		}

		#endregion // Text
	
		#region ThreeState

		/// <summary>
		/// Determines whether a single click toggles the control right to left ("Off"-"On") or cycles among all 3 states ("Off","On","Indeterminate")
		/// </summary>
		/// <value>
		/// <p class="body">
		/// If set to true, when the control is clicked (or the space bar is pressed) the 
		/// CheckState property is set to the next value in the following cycle: Off, On then Indeterminate, 
		/// then back to Off (repeating the cycle, if desired, by pressing the space bar).
		/// </p>
		/// <p class="body">
		/// If set to <b>false</b> only the values Off and On are available.
		/// </p>
		/// </value>
		[ Bindable(false) ]
		[ RefreshProperties		( RefreshProperties.All ) ]
		[ LocalizedDescription("LD_UltraCheckEditor_P_ThreeState")]
		[ LocalizedCategory("LC_Appearance")]
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public bool ThreeState
		{
			get { return this.CheckEditor.ThreeState; }

			set 
			{ 
				// Set on the internal editor first. SynchronizeEditorProperties then copies the
				// value to the provided editor.
				this.CheckEditor.ThreeState = value; 
				// This always creates the provided editor if it does not exist yet, because it
				// reads the Editor property.
				this.SynchronizeEditorProperties( );

				this.ControlUIElement.DirtyChildElements( true );
			}
		}

		/// <summary>
		/// Indicates the current state of a <see cref="UltraCheckEditor"/> control.
		/// </summary>
		/// <value>
		/// <p class="body">
		/// The accompanying table displays the proper combinations of CheckState and Checked and ThreeState properties:
		/// </p>	
		/// <p class="body">
		/// <b>Checked</b>		<b>ThreeState</b>		<b>CheckState</b>
		/// False				False/True			Unchecked
		/// True				False				Checked
		/// True				True				Checked
		/// Fals				True				Indeterminate
		/// </p>	
		/// </value>
		[ Bindable(true) ]
		[ DesignerSerializationVisibility (DesignerSerializationVisibility.Visible) ]
		[ RefreshProperties		( RefreshProperties.All ) ]
		[ LocalizedDescription("LD_UltraCheckEditor_P_CheckState")]
		[ LocalizedCategory("LC_Appearance")]
		public CheckState CheckState
		{
			get 
			{ 
				// Return the locally cached value when not in edit mode.
				if ( ! this.CheckEditor.IsInEditMode )
					return this.checkState;

				return this.CheckEditor.CheckState;
			}

			set 
			{ 		
				if ( ! this.CheckEditor.IsInEditMode )
				{
					// Not cancelled by default, so with no subscribers the change always goes
					// through.
					CancelEventArgs e = new CancelEventArgs(false);

					// BeforeCheckStateChanged fires only when the value actually differs.
					// Assigning the current value still runs AfterCheckChangedHelper, which raises
					// AfterCheckStateChanged and CheckStateChanged.
					if ( value != this.checkState &&
						this.BeforeCheckStateChanged != null )
					{
						this.BeforeCheckStateChanged(this, e );
					}

					// A cancelled change leaves checkState unchanged and raises none of the after
					// events.
					if ( e.Cancel == false )
						this.AfterCheckChangedHelper( value, new EventArgs( ) );
				}
				else
				{
					// In edit mode the editor owns the state. Its events are routed back through
					// CheckEditor_BeforeCheckChanged and CheckEditor_AfterCheckChanged.
					this.CheckEditor.CheckState = value;
				}

				// Redrawn even when the change was cancelled.
				this.ControlUIElement.DirtyChildElements( true );
		
			}
		}

		/// <summary>
		/// Sets or gets a boolean value indicating whether this control holds a checked value.
		/// </summary>
		/// <value>
		/// Returns true or false depending on the <b>CheckState</b> property.  Returns true 
		/// if the <b>CheckState</b> is set to <b>Checked</b> or <b>Indeterminate</b>.  Returns 
		/// false if the <b>CheckState</b> is set to <b>Unchecked</b>.
		/// </value>
		[ DesignerSerializationVisibility (DesignerSerializationVisibility.Visible) ]
		[ Bindable(true) ]
		[ RefreshProperties		( RefreshProperties.All ) ]
		[ LocalizedDescription("LD_UltraCheckEditor_P_Checked")]
		[ LocalizedCategory("LC_Appearance")]
		public bool Checked
		{
			get 
			{ 
				// Reads from the same source as the CheckState getter.
				CheckState s = this.CheckEditor.IsInEditMode ? this.CheckEditor.CheckState : this.checkState;

				// Indeterminate counts as checked. For example, CheckState Indeterminate gives
				// Checked true.
				return s == CheckState.Unchecked ? false : true;
			}

			set 
			{ 		
				// Checked never produces Indeterminate. Setting false always goes to Unchecked,
				// even in three-state mode.
				if ( value )
				{
					this.CheckState = CheckState.Checked;
				}
				else
				{
					this.CheckState = CheckState.Unchecked;
				}

				this.ControlUIElement.DirtyChildElements( true );
			}
		}

		#endregion Checked

		#region CheckAlign
		/// <summary>
		/// Indicates the location within a <see cref="UltraCheckEditor"/> control of its checked button portion and its text portion. 
		/// The alignment is relative to the control boundaries.
		/// </summary>
		/// <value>
		/// <p class="body">
		/// Set this property to specify the location within the <see cref="UltraCheckEditor"/> 
		/// control of its checked button portion and its text portion. The location is relative to the 
		/// boundaries of the control of type <see cref="ContentAlignment"/>.	 Set it to TopLeft,
		/// TopCenter , TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter,
		/// BottomRight to align the text section of the control to the left or the right side. 
		/// </p>
		/// <p class="body">
		/// The accompanying image indicates possible values of the <see cref="CheckAlign"/>
		/// property and their relationship to the displayed checked portion and the text portion of the control.
		/// </p>
		/// </value>
		[ Bindable(false) ]
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[ LocalizedDescription("LD_UltraCheckEditor_P_CheckAlign")]
		[ LocalizedCategory("LC_Behavior")]
		public ContentAlignment CheckAlign
		{
			get { return this.CheckEditor.CheckAlign; }

			set 
			{ 
				this.CheckEditor.CheckAlign = value; 
				// Alignment must match on both editors so the embedded editor lays out like the
				// control.
				this.SynchronizeEditorProperties( );

				this.ControlUIElement.DirtyChildElements( true );
			}
		}
		#endregion CheckAlign	

		#region Style

		/// <summary>
		/// Indicates the style of a <see cref="UltraCheckEditor"/> check box element.
		/// </summary>
		/// <value>
		/// <p class="body">
		/// The accompanying table describes the style used to draw the check box element.
		/// </p>
		/// <p class="body">
		/// <b>Style</b>				<b>Description</b>
		/// CheckBox				Displays the standard checkbox.
		/// RadioButton				Displays the standard radiobutton.
		/// CheckBoxAndPictures		Displays the standard checkbox with the selected picture (or EditImage at 
		///							the localiton of CheckedIndex)
		/// Custom					Displays the standard checkbox with the selected picture (or EditImage at 
		///							the localiton of CheckedIndex)
		/// </p>
		/// </value>
		[ Bindable(false) ]
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[ LocalizedDescription("LD_UltraCheckEditor_P_Style")]
		[ LocalizedCategory("LC_Behavior")]
		public EditCheckStyle Style
		{
			get { return this.CheckEditor.Style; }

			set 
			{ 
				this.CheckEditor.Style = value; 
				// Copied to the provided editor, as for ThreeState and CheckAlign.
				this.SynchronizeEditorProperties( );

				this.ControlUIElement.DirtyChildElements( true );
			}
		}

		#endregion Style

		#region Appearance
		/// <summary>
		/// Defines the appearance associated with the checkbox area portion of the UltraCheckEditor control.
		/// </summary>
		/// <value>
		/// Not applicable for the Hotkey and ValueArea.
		/// </value>
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[ LocalizedDescription("LD_UltraCheckEditor_P_Appearance")]
		[ LocalizedCategory("LC_Appearance")]
		public AppearanceBase Appearance
		{
			get
			{
				// The holder is created on first read, but HasAppearance stays false until an
				// appearance is actually allocated inside it.
				if ( this.appearanceHolder == null )
				{
					this.appearanceHolder = new AppearanceHolder( );
					this.appearanceHolder.SubObjectPropChanged += this.SubObjectPropChangeHandler;
				}

				return this.appearanceHolder.Appearance;
			}
			set
			{
				// Skips the assignment only when the holder already holds this exact appearance.
				if ( this.appearanceHolder == null || 
					! this.appearanceHolder.HasAppearance ||
					value != this.appearanceHolder.Appearance )
				{
					// The holder is created here too, because the setter can run before the getter
					// ever has.
					if ( this.appearanceHolder == null )
					{
						this.appearanceHolder = new AppearanceHolder( );
						// Hooked once per holder, so appearance edits reach
						// OnSubObjectPropChanged.
						this.appearanceHolder.SubObjectPropChanged += this.SubObjectPropChangeHandler;
					}

					this.appearanceHolder.Appearance = value;
					this.NotifyPropChange( CheckEditorPropertyIds.Appearance );
				}
			}
		}

		/// <summary>
		/// Returns true if the Appearance has been allocated.
		/// </summary>
		[ Browsable(false) ]
		[ EditorBrowsable(EditorBrowsableState.Advanced) ]
		public bool HasAppearance
		{
			get 
			{ 
				// Checks for a null holder first, so calling this never allocates one.
				return this.appearanceHolder != null && this.appearanceHolder.HasAppearance;
			}
		}
		#endregion Appearance

		#region HasHotTrackingAppearance
		/// <summary>
		/// Returns true if the HotTrackingAppearance has been allocated.
		/// </summary>
		[ Browsable(false) ]
		[ EditorBrowsable(EditorBrowsableState.Advanced) ]
		public bool HasHotTrackingAppearance
		{
			get 
			{ 
				return this.CheckEditor.HasHotTrackingAppearance;
			}
		}
		#endregion HasHotTrackingAppearance

		#region HotTrackingAppearance
		/// <summary>
		/// Same as the Appearance property but applies only to the element when the User hovers it with the mouse pointer.
		/// </summary>
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[ LocalizedDescription("LD_UltraCheckEditor_P_HotTrackingAppearance")]
		[ LocalizedCategory("LC_Appearance")]
		public AppearanceBase HotTrackingAppearance 
		{
			get
			{
				return this.CheckEditor.HotTrackingAppearance;
			}

			set
			{	
				this.CheckEditor.HotTrackingAppearance = value;
			}
		}
		#endregion HotTrackingAppearance

		#region ImageTransparentColor

		/// <summary>
		/// Imsge TransparentColor for the editor
		/// </summary>
		[LocalizedCategory("LC_Appearance")]
		[LocalizedDescription("LD_UltraTextEditor_P_ImageTransparentColor")]
		public Color ImageTransparentColor
		{
			get
			{
				return this.transparentColor;
			}

			set
			{
				// Equal values do nothing: no redraw and no property-change notification.
				if ( value != this.transparentColor )
				{
					this.transparentColor = value;

					this.ControlUIElement.DirtyChildElements( true );
					this.NotifyPropChange(PropertyID.ImageTransparentColor);
				}
			}
		}
		#endregion // ImageTransparentColor

		#region CheckedAppearance
		/// <summary>
		/// Appearance  assigned to the CheckEditor when the CheckState is Checked.
		/// </summary>
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[ LocalizedDescription("LD_UltraCheckEditor_P_CheckedAppearance")]
		[ LocalizedCategory("LC_Appearance")]
		public AppearanceBase CheckedAppearance 
		{
			get
			{
				return this.CheckEditor.CheckedAppearance;
			}

			set
			{	
				this.CheckEditor.CheckedAppearance = value;
			}
		}
		#endregion CheckedAppearance

		#region IndeterminateAppearance

		/// <summary>
		/// Appearance assigned to the CheckEditor when <see cref="CheckState"/> is Indeterminate.
		/// </summary>
		[ LocalizedCategory("LC_Appearance")]
		[ DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[ LocalizedDescription("LD_UltraCheckEditor_P_IndeterminateAppearance")]
		public AppearanceBase IndeterminateAppearance 
		{
			get
			{
				return this.CheckEditor.IndeterminateAppearance;
			}

			set
			{	
				this.CheckEditor.IndeterminateAppearance = value;
			}				
		}
		#endregion IndeterminateAppearance		

		#region UseMnemonics
		/// <summary>
		/// When true, any character in the Text property preceded by an ampersand (&amp;) will respond to a mnemonic
		/// </summary>
		[ LocalizedCategory("LC_Behavior")]
		[ LocalizedDescription("LD_UltraCheckEditor_P_UseMnemonics")]
		public bool UseMnemonics
		{
			get
			{
				return this.useMnemonics;
			}
			set
			{ 
				if ( value != this.useMnemonics )
				{
					// Mnemonic display also depends on this value, through ShowHotkeyPrefix on the
					// owner.
					this.useMnemonics = value;
					this.NotifyPropChange(PropertyID.UseMnemonics );

					// The element is checked for null, but the UIElement getter builds it on
					// demand.
					if( this.UIElement != null )
						this.UIElement.DirtyChildElements( true );
				}
			}
		}

		/// <summary>
		/// Returns true if the property should be persisted in code gen.
		/// </summary>
		/// <returns>True if the property is not set to its default value, false otherwise</returns>
		[EditorBrowsable( EditorBrowsableState.Advanced )]
		public bool ShouldSerializeUseMnemonics()
		{
			return this.UseMnemonics != defaultUseMnemonics;
		}

		/// <summary>
		/// Resets this property to its default value
		/// </summary>
		[EditorBrowsable( EditorBrowsableState.Advanced )]
		public void ResetUseMnemonics()
		{
			this.UseMnemonics = defaultUseMnemonics;
		}

		#endregion //UseMnemonics

		#region ResolveAppearance
		/// <summary>
		/// Resolves the appearance of the check editor.
		/// </summary>
		public void ResolveAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			// get the CheckedAppearance 
			if ( requestedProps != 0 &&	
				this.CheckState == CheckState.Checked &&
				this.CheckEditor.HasCheckedAppearance )
				this.CheckEditor.CheckedAppearance.MergeData( ref appearance, ref requestedProps );

			// get the IndeterminateAppearance 
			if ( requestedProps != 0 &&					
				this.CheckState == CheckState.Indeterminate &&
				this.CheckEditor.HasIndeterminateAppearance )
				this.CheckEditor.IndeterminateAppearance.MergeData( ref appearance, ref requestedProps );

			// Now apply the other object specific appearance appearance
			//
			if ( requestedProps != 0 )
			{
				// Only merged if an appearance was allocated, so resolving never creates one.
				if ( this.HasAppearance )
					this.Appearance.MergeData( ref appearance, ref requestedProps );
			}
			
			// defalut the FontData.VAlign to center since we compensate for the vertical centerning
			// of the checkbox based upon the font's height.
			//
			if ( ( requestedProps & AppearancePropFlags.TextVAlign ) != 0 &&
				! appearance.HasPropertyBeenSet( AppearancePropFlags.TextVAlign ) )
			{
				appearance.TextVAlign = VAlign.Middle;
				// The flag is cleared so later resolution does not override the default set here.
				requestedProps &= ~AppearancePropFlags.TextVAlign;
			}
		}
		#endregion ResolveAppearance
	
		#region SubObjectPropChangeHandler

		/// <summary>
		/// Returns a prop change event handler that calls OnSubObjectPropChanged.
		/// </summary>
		protected Infragistics.Shared.SubObjectPropChangeEventHandler SubObjectPropChangeHandler
		{
			get 
			{
				if ( this.subObjectPropChangeHandler == null )
					this.subObjectPropChangeHandler = new Infragistics.Shared.SubObjectPropChangeEventHandler( this.OnSubObjectPropChanged );

				return this.subObjectPropChangeHandler;
			}
		}

		/// <summary>
		/// Method that is called when a subobject notified us that its properties changed.
		/// </summary>
		protected void OnSubObjectPropChanged( Infragistics.Shared.PropChangeInfo propChangeInfo )
		{
			// Forward notifications to owner
			//
			if ( this.Created )
			{
				// Only changes from the root Appearance are forwarded. Other sources return
				// without a notification.
				CheckEditorPropertyIds propid;

				// Notifications are dropped until the control's handle has been created.
				if ( this.HasAppearance &&
					propChangeInfo.Source == this.appearanceHolder.RootAppearance )
				{
					propid = CheckEditorPropertyIds.Appearance;

					this.ControlUIElement.DirtyChildElements( );
				}
				else
					return;

				// notify our property change
				this.NotifyPropChange( propid, propChangeInfo );
			}
		}
		#endregion SubObjectPropChangeHandler
	
		#region SynchronizeEditorProperties
		/// <summary>
		/// Copies the layout-related properties from the internal editor to the provided editor.
		/// Text and appearances are not copied here.
		/// </summary>
		internal void SynchronizeEditorProperties( )
		{
			// Reading Editor creates the provided editor, so this method always allocates it.
			CheckEditor editor = this.Editor as CheckEditor;

			if ( editor == null )
				return;

			editor.CheckAlign = this.CheckEditor.CheckAlign;
			editor.ThreeState = this.CheckEditor.ThreeState;
			editor.Style = this.CheckEditor.Style;
		}
		#endregion SynchronizeEditorProperties

		#region DoCheck
		// called when the user clicked or hit the space bar.
		//
		internal void DoCheck( )
		{
			// The click cycle is Unchecked to Checked, then Checked to Indeterminate when
			// ThreeState is true, otherwise Checked to Unchecked. Indeterminate always returns to
			// Unchecked.
			if ( this.CheckState == CheckState.Unchecked )
				this.CheckState = CheckState.Checked;
			else
				if ( this.CheckState == CheckState.Indeterminate )
				this.CheckState = CheckState.Unchecked;
			else
				if ( this.ThreeState )
				this.CheckState = CheckState.Indeterminate;
			else
				this.CheckState = CheckState.Unchecked;
		}
		#endregion DoCheck

		#region CheckEditor_BeforeCheckChanged

		/// <summary>
		/// The sender is replaced by this control, so subscribers see the control rather than the
		/// internal editor.
		/// </summary>
		private void CheckEditor_BeforeCheckChanged(object sender, CancelEventArgs e)
		{
			if ( this.BeforeCheckStateChanged != null )
			{
				this.BeforeCheckStateChanged(this, e);
			}
		}

		#endregion

		#region CheckEditor_AfterCheckChanged

		/// <summary>
		/// The editor has already applied its new state; this copies it into the cached field.
		/// </summary>
		private void CheckEditor_AfterCheckChanged(object sender, EventArgs e)
		{
			this.AfterCheckChangedHelper(this.CheckEditor.CheckState, e);
		}

		#endregion

		#region AfterCheckChangedHelper

		/// <summary>
		/// Shared by code and editor paths. The event order is AfterCheckStateChanged, then
		/// CheckStateChanged, then CheckedChanged.
		/// </summary>
		private void AfterCheckChangedHelper(CheckState newVal, EventArgs e)
		{
			// Stored first so that Checked and CheckState read the new value inside the handlers.
			this.checkState = newVal;

			if ( this.AfterCheckStateChanged != null )
			{
				this.AfterCheckStateChanged(this, e);
			}

			this.OnCheckStateChanged();

			// CheckedChanged fires only when the boolean flips. For example, Checked to
			// Indeterminate keeps Checked true and raises no CheckedChanged.
			if ( this.lastCheckedValue != this.Checked )
			{
				this.OnCheckedChanged();
			}

			// Checked is read again here, so if a handler changed the state, this records the
			// value after that change.
			this.lastCheckedValue = this.Checked;
		}

		#endregion

		#region Events

		#region BeforeCheckStateChanged
		/// <summary>
		/// Occurs when the <see cref="UltraCheckEditor.CheckState"/> has been changed by the end user or via code.
		/// </summary>
		[ LocalizedDescription	("LD_UltraCheckEditor_E_BeforeCheckStateChanged") ]
		public event CheckEditor.BeforeCheckStateChangedHandler BeforeCheckStateChanged;
		#endregion BeforeCheckStateChanged
	
		#region AfterCheckStateChanged	
	
		/// <summary>
		/// Occurs after the <see cref="UltraCheckEditor.CheckState"/> has been changed by the end user or via code.
		/// </summary>
		[ LocalizedDescription	("LD_UltraCheckEditor_E_AfterCheckStateChanged") ]
		public event CheckEditor.AfterCheckStateChangedHandler AfterCheckStateChanged;
		#endregion  AfterCheckStateChanged

		#region CheckedChanged
		/// <summary>
		/// Occurs after the <see cref="UltraCheckEditor.Checked"/> property value has changed.
		/// </summary>
		[ LocalizedDescription("LD_UltraCheckEditor_E_CheckedChanged")]
		public event EventHandler CheckedChanged;

		#endregion CheckedChanged
		
		#region CheckStateChanged
		/// <summary>
		///  Occurs after the <see cref="UltraCheckEditor.CheckState"/>  property value has changed.
		/// </summary>
		[ LocalizedDescription("LD_UltraCheckEditor_E_AfterCheckStateChanged")]
		public event EventHandler CheckStateChanged;
		#endregion CheckStateChanged

		#endregion Events

		#region OnCheckStateChanged

		/// <summary>
		/// Raises the <see cref="UltraCheckEditor.CheckStateChanged"/> event.
		/// </summary>
		protected internal void OnCheckStateChanged( )
		{
			if ( this.CheckStateChanged != null )
				this.CheckStateChanged( this, EventArgs.Empty );
		}

		#endregion OnCheckStateChanged

		#region OnChecked

		/// <summary>
		/// Raises the <see cref="UltraCheckEditor.CheckedChanged"/> event.
		/// </summary>
		protected internal void OnCheckedChanged( )
		{
			if ( this.CheckedChanged != null )
				this.CheckedChanged( this, EventArgs.Empty );
		}

		#endregion OnChecked

		#region ShouldSerialize
		/// <summary>
		/// Returns true if the property should be persisted in code gen.
		/// </summary>
		/// <returns>True if the property is not set to its default value, false otherwise</returns>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public bool ShouldSerializeCheckState()
		{
			// CheckState, not Checked, carries the persisted value. An Indeterminate state is
			// written as a CheckState.
			return this.CheckState != defaultCheckState;
		}	

		/// <summary>
		/// Returns true if the property should be persisted in code gen.
		/// </summary>
		/// <returns>True if the property is not set to its default value, false otherwise</returns>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public bool ShouldSerializeCheckAlign()
		{
			return this.CheckAlign != defaultCheckAlign;
		}	

		/// <summary>
		/// Returns true if the property should be persisted in code gen.
		/// </summary>
		/// <returns>True if the property is not set to its default value, false otherwise</returns>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public bool ShouldSerializeStyle()
		{
			return !(this.Style.Equals(defaultStyle));
		}	

		/// <summary>
		/// Returns true if the property should be persisted in code gen.
		/// </summary>
		/// <returns>True if the property is not set to its default value, false otherwise</returns>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public bool ShouldSerializeAppearance()
		{
			// An allocated holder with no changed settings is not persisted.
			return this.HasAppearance && this.appearanceHolder.ShouldSerialize();
		}	

		/// <summary>
		/// Returns true if the property should be persisted in code gen.
		/// </summary>
		/// <returns>True if the property is not set to its default value, false otherwise</returns>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public bool ShouldSerializeHotTrackingAppearance()
		{
			return this.CheckEditor.ShouldSerializeHotTrackingAppearance();
		}	

		/// <summary>
		/// Returns true if the property should be persisted in code gen.
		/// </summary>
		/// <returns>True if the property is not set to its default value, false otherwise</returns>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public bool ShouldSerializeCheckedAppearance()
		{
			return this.CheckEditor.ShouldSerializeCheckedAppearance();
		}	

		/// <summary>
		/// Returns true if the property should be persisted in code gen.
		/// </summary>
		/// <returns>True if the property is not set to its default value, false otherwise</returns>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public bool ShouldSerializeIndeterminateAppearance()
		{
			return this.CheckEditor.ShouldSerializeIndeterminateAppearance();
		}	
	
		#endregion ShouldSerialize

		#region Reset
		
		/// <summary>
		/// Resets this property to its default value
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetCheckState()
		{
			this.CheckState = defaultCheckState;
		}	

		/// <summary>
		/// Resets this property to its default value
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetCheckAlign()
		{
			this.CheckAlign = defaultCheckAlign;
		}	

		/// <summary>
		/// Returns true if the property should be persisted in code gen.
		/// </summary>
		protected bool ShouldSerializeImageTransparentColor()
		{
			// The field is compared directly, so the default is Color.Transparent.
			return this.transparentColor != Color.Transparent;
		}	

		/// <summary>
		/// Resets this property to its default value
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetImageTransparentColor()
		{
			// Unlike the setter, this raises no property-change notification.
			this.transparentColor = Color.Transparent;

			this.ControlUIElement.DirtyChildElements();
		}	

		/// <summary>
		/// Resets this property to its default value
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetChecked()
		{
			// Goes through the Checked setter, so this resets to Unchecked and can be cancelled by
			// BeforeCheckStateChanged.
			this.Checked = defaultChecked;
		}	

		/// <summary>
		/// Resets this property to its default value
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetStyle()
		{
			this.Style = defaultStyle;
		}	

		/// <summary>
		/// Resets this property to its default value
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetThreeState()
		{
			this.ThreeState = defaultThreeState;
		}	
		
		/// <summary>
		/// Resets the Appearance to its default state.
		/// </summary>
		/// <remarks>			
		/// Causes the Appearance object to reinitialize itself to its default state (it does not free the Appearance).</remarks>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetAppearance()
		{
			if ( this.HasAppearance )
			{
				// Resets the appearance in place and keeps the holder. Nothing happens if no
				// appearance was allocated.
				this.appearanceHolder.Reset();
				this.NotifyPropChange( CheckEditorPropertyIds.Appearance );
				this.Invalidate();
			}
		}
		
		/// <summary>
		/// Resets the CheckedAppearance to its default state.
		/// </summary>
		/// <remarks>			
		/// Causes the CheckedAppearance object to reinitialize itself to its default state (it does not free the CheckedAppearance).</remarks>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetCheckedAppearance()
		{
			this.CheckEditor.ResetCheckedAppearance();
		}

		/// <summary>
		/// Resets the HotTrackingAppearance to its default state.
		/// </summary>
		/// <remarks>			
		/// Causes the HotTrackingAppearance object to reinitialize itself to its default state (it does not free the HotTrackingAppearance).
		/// </remarks>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetHotTrackingAppearance()
		{
			this.CheckEditor.ResetHotTrackingAppearance();
		}
		
		/// <summary>
		/// Resets the IndeterminateAppearance to its default state.
		/// </summary>
		/// <remarks>			
		/// Causes the IndeterminateAppearance object to reinitialize itself to its default state (it does not free the IndeterminateAppearance).
		/// </remarks>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetIndeterminateAppearance()
		{
			this.CheckEditor.ResetIndeterminateAppearance();
		}	

		#endregion Reset

		#region IsInputKey	
		/// <summary>
		/// Determines whether the specified key is a regular input key or a special key that requires preprocessing.
		/// </summary>
		/// <param name="keyData">One of the <see cref="Keys"/> values.</param>
		/// <returns><b>True</b> if the specified key is a regular input key; otherwise, <b>false</b>.</returns>
		protected override bool IsInputKey(System.Windows.Forms.Keys keyData)
		{
			// Key routing is decided by the internal editor, so keys it handles, such as the space
			// bar, reach this control.
			return this.CheckEditor.IsInputKey( keyData );
		}	
		#endregion IsInputKey

		#region About

		/// <summary>
		/// The control's About information
		/// </summary>
		[LocalizedCategoryAttribute("LC_Design")]
		[EditorAttribute(typeof(Infragistics.Shared.AboutDialogEditor),typeof(System.Drawing.Design.UITypeEditor))]
		[LocalizedDescriptionAttribute("LD_UltraCheckEditor_P_About")]
		[DesignOnly(true)]
		[ParenthesizePropertyName(true)]
		[EditorBrowsable( EditorBrowsableState.Never ), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public object About
		{
			get
			{
				// Always null. The value exists only so the designer can show the About dialog
				// editor.
				return null;
			}
		}

		#endregion //About
    
		#region License
		UltraLicense IUltraLicensedComponent.License
		{
			get { return this.license; }
		}

		#endregion //License

		#region OnKeyUp

		/// <summary>
		/// Raises the <see cref="E:System.Windows.Forms.Control.KeyUp"/> event.
		/// </summary>
		/// <param name="e"></param>
		protected override void OnKeyUp(KeyEventArgs e)
		{
			base.OnKeyUp(e);

			// Only keys the editor treats as input are forwarded to the owner's KeyUp, after the
			// control's own KeyUp has been raised.
			if (this.CheckEditor.IsInputKey(e.KeyData))
				this.OwnerInfo.RaiseKeyUp(e);
		}

		#endregion OnKeyUp

		#region Misc

		#region ForeColor

		/// <summary>
		/// Indicates the foreground color of the control.
		/// </summary>
		[ Browsable(false) ]
		[ EditorBrowsable(EditorBrowsableState.Advanced) ]
		public override Color ForeColor
		{
			get
			{
				return base.ForeColor;
			}
			set
			{
				base.ForeColor = value;
			}
		}
		#endregion ForeColor
	
		#region Font

		/// <summary>
		/// Indicates the font used to display text in the control.
		/// </summary>
		[ Browsable(false) ]
		[ EditorBrowsable(EditorBrowsableState.Advanced) ]
		public override Font Font
		{
			get
			{
				return base.Font;
			}
			set
			{
				base.Font = value;
			}
		}
		#endregion Font
	
		#region BackgroundImage

		/// <summary>
		/// Indicates the background image for the control.
		/// </summary>
		[ Browsable(false) ]
		[ EditorBrowsable(EditorBrowsableState.Advanced) ]
		public override Image BackgroundImage
		{
			get
			{
				return base.BackgroundImage;
			}
			set
			{
				base.BackgroundImage = value;
			}
		}
		#endregion BackgroundImage

		#endregion Misc

		#region Overriden Properties
		#region DefaultSize

		/// <summary>
		/// Returns the default size of the control.
		/// </summary>
		protected override Size DefaultSize
		{
			get
			{
				// New instances start at 120 by 20 pixels.
				return new Size(defaultControlWidth, defaultControlHeight);
			}
		}

		#endregion DefaultSize


		#region UIElement

		/// <summary>
		///  Returns the top-most ui element that this control uses to draw itself.
		/// </summary>
		[Browsable( false )]
		public UIElement UIElement
		{
			get
			{
				// Exposes the same lazily built element as ControlUIElement.
				return this.ControlUIElement;
			}
		}
		#endregion UIElement
		#endregion Overriden Properties
	}

	#endregion UltraCheckEditor

	#region CheckControlOwnerInfo

	/// <summary>
	/// Owner info class for a <see cref="UltraCheckEditor"/>.
	/// </summary>
	public class CheckControlOwnerInfo : EmbeddableEditorOwnerBase
	{
		/// <summary>
		/// The control this owner serves. Every override reads its state from here.
		/// </summary>
		private Infragistics.Win.UltraWinEditors.UltraCheckEditor ultraCheckEditor = null;

		/// <summary>
		/// Creates an owner info for the passed in <see cref="UltraCheckEditor"/>.
		/// </summary>
		public CheckControlOwnerInfo( UltraCheckEditor checkEditor )
		{
			this.ultraCheckEditor	= checkEditor;
		}	
	
		#region Overrides

		/// <summary>
		/// Returns true when the owner control is in design mode.
		/// </summary>
		public override bool DesignMode
		{
			get
			{
				return this.CheckControl.IsDesignMode;
			}
		}
		
		/// <summary>
		/// Returns the owner's control for the passed in ownerContext
		/// </summary>
		/// <param name="ownerContext">The context as defined by the owner that is associated with the
		/// CheckEditor for which the owning control is
		/// to be returned. 
		/// </param>
		/// <returns>The <see cref="System.Windows.Forms.Control"/> that is the <i>owner</i> of the 
		/// passed in ownerContext.</returns>
		public override Control GetControl(object ownerContext)
		{
			return CheckControl;
		}

 
		/// <summary>
		/// Returns the data type of the data the <see cref="EmbeddableEditorBase"/> 
		/// edits. 
		/// </summary>
		/// <param name="ownerContext">The ownercontext that was passed into this object in the constructor.</param>
		/// <returns>Returns the <see cref="System.Type"/> of the data bound to the editor.</returns>
		public override Type GetDataType(object ownerContext)
		{
			// The embedded editor always edits a Boolean, whatever the check state.
			return typeof(Boolean);
		}

		/// <summary>
		/// Used to determine the format string used to display text, and possibly 
		/// an IFormatProvider object to be used in this situation.
		/// </summary>
		/// <param name="ownerContext">The context object as defined by the owner.</param>
		/// <param name="format">A string containing a format sting that can be used when 
		/// displaying the data.</param>
		/// <param name="provider">An <see cref="System.IFormatProvider"/> that can be used to assist
		/// with the conversion of the object data into a string for display.</param>
		/// <see cref="System.Globalization.NumberFormatInfo"/>
		/// <see cref="System.Globalization.DateTimeFormatInfo"/>
		/// <see cref="System.IFormattable"/>
		public override void GetFormatInfo(object ownerContext, out string format, out System.IFormatProvider provider)
		{
			// Check values are not formatted, so there is no format string and no provider.
			format = null;
			provider = null;
		}

		/// <summary>
		/// Gets the value of the data displayed for editing by the associated 
		/// <see cref="EmbeddableEditorBase"/>
		/// </summary>
		/// <param name="ownerContext">The context as defined by the owner that is associated with the
		/// CheckEditor for which the
		/// Value is being requested.</param>
		/// <returns>The value displayed by the CheckEditor for the given ownercontext.</returns>
		public override object GetValue(object ownerContext)
		{
			// Return the locally cached value when not in edit mode.
			if ( !this.CheckControl.CheckEditor.IsInEditMode )
				return CheckControl.CheckState;

			return this.CheckControl.CheckEditor.Value;
		}
		
		/// <summary>
		/// Returns True if the owner control is enabled.
		/// </summary>
		/// <param name="ownerContext">The context as defined by the owner that is associated with the
		/// CheckEditor for which the 
		/// Enabled setting is being requested.</param>
		/// <returns></returns>
		public override bool IsEnabled(object ownerContext)
		{
			return this.CheckControl.Enabled;
		}


		/// <summary>
		/// Resolves the appearance of the UltraCheckEditor.
		/// </summary>
		public override bool ResolveAppearance( object ownerContext, ref AppearanceData appearance, ref AppearancePropFlags requestedProps, EmbeddableEditorArea area, bool hotTracking, string customArea )
		{
			// Delegates to the control for all areas. The area, hotTracking and customArea
			// arguments are ignored.
			this.CheckControl.ResolveAppearance( ref appearance, ref requestedProps );

			return true;
		}


		/// <summary>
		/// Returns true if the editor should draw its focus indicator when it or a sub-object has the focus
		/// </summary>
		public override bool ShouldDrawFocus( object ownerContext )
		{
			return true;
		}
	
		/// <summary>
		/// Returns true if this editor should allow Nulls.
		/// </summary>
		public override bool IsNullable(object ownerContext)
		{
			// Nulls are allowed, which lets the editor hold the indeterminate or unknown state.
			return true;
		}

		/// <summary>
		/// Returns true if underscore should be show before the leading mnemonic character in the CheckEditor's Text.
		/// </summary>
		/// <param name="ownerContext">The context as defined by the owner that is associated with the
		/// CheckEditor for which the 
		/// ShowHotkeyPrefix setting is being requested.</param>
		/// <returns></returns>
		public override bool ShowHotkeyPrefix( object ownerContext ) 
		{
			// The hotkey underline follows the control's UseMnemonics setting.
			return this.CheckControl.UseMnemonics;
		}
		#endregion Overrides

		#region Private Properties

		private Infragistics.Win.UltraWinEditors.UltraCheckEditor CheckControl
		{
			get
			{
				return this.ultraCheckEditor;
			}
		}

		#endregion //Properties

        #region Base Class Overrides

        #region GetEditor

        /// <summary>
        /// Returns the editor being provided by the owner.
        /// </summary>
        /// <param name="ownerContext">The context as passed into the provider's provider.</param>
        /// <returns></returns>
        public override EmbeddableEditorBase GetEditor( object ownerContext )
        {
            // Returns the provided editor, creating it on first call, never the internal
            // CheckEditor.
            return this.CheckControl.Editor;
        }

        #endregion //GetEditor

        #region GetImageTransparentColor 

        /// <summary>
        /// Returns the color that should be used in determining what color transparency should apply to when
        /// loading and drawing the edit image normally displayed by the editor.
        /// </summary>
        /// <param name="ownerContext">The context as passed into the provider's provider.</param>
        /// <returns>The color that as set by the 
        /// <see cref="UltraCheckEditor.ImageTransparentColor"/> property.</returns>
        public override Color GetImageTransparentColor( object ownerContext )
        {
            return this.CheckControl.ImageTransparentColor;
        }

        #endregion //GetImageTransparentColor 

        #endregion //Base Class Overrides
    }

    #endregion CheckControlOwnerInfo
}
