/*
 * Keeps an editor control's text in textValue and mirrors it into a hosted WinForms TextBox, or
 * into a ComboBox when the control is an UltraComboEditor. Input flows back through the hosted
 * control's events into Text, SelectedIndex and Modified. The syncingHosted flag stops this
 * control's own writes to the hosted control from echoing back as user edits. A nesting counter
 * from BeginUpdate/EndUpdate holds back list filling and text display until the outermost
 * EndUpdate. Events of the lazily created ControlEditor are re-raised as the control's own. A
 * second editor, bound to Owner, is what other controls receive.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Shared;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// Base class of the text based editor controls (UltraTextEditor, UltraComboEditor). It keeps the
	/// control's text and owns the editor with its owner. The text is shown and edited in a hosted
	/// input control: a ComboBox listing the items when the editor is an EditorWithCombo, else a TextBox.
	/// </summary>
	public abstract class TextEditorControlBase : UltraControlBase, IProvidesEmbeddableEditor
	{
		#region Members

		/// <summary>
		/// Default size in pixels of drop-down based controls; EditorWithTextDropDownControlBase
		/// redeclares both with new.
		/// </summary>
		internal const int defaultDropDownBasedControlWidth = 100;
		internal const int defaultDropDownBasedControlHeight = 21;

		/// <summary>
		/// Created by the constructor, so it is never null afterwards; it is a separate instance
		/// from providedEditor.
		/// </summary>
		private EditorWithText editor = null;
		private EditorWithText providedEditor = null;
		private EmbeddableEditorOwnerBase owner = null;
		/// <summary>
		/// Target of DirtyChildElements in the change handlers, which skip the call while it is
		/// null.
		/// </summary>
		protected ControlUIElementBase mainElement = null;
		protected string textValue = null;
		internal bool isInGetValue = false;
		internal bool dontEnterEditModeOnFocus = false;
		/// <summary>
		/// Set by TakeHostedText when typed text is taken; nothing in this class clears it except
		/// the Modified setter.
		/// </summary>
		private bool modified = false;
		private bool nullable = true;
		private string nullText = string.Empty;
		private CharacterCasing characterCasing = CharacterCasing.Normal;
		/// <summary>
		/// Zero means no limit: the hosted TextBox then keeps or gets 32767.
		/// </summary>
		private int maxLength = 0;
		private bool readOnly = false;
		private bool alwaysInEditMode = false;
		private bool autoSize = true;
		private bool hideSelection = true;
		private UIElementBorderStyle borderStyle = UIElementBorderStyle.Default;
		private EmbeddableElementDisplayStyle displayStyle = EmbeddableElementDisplayStyle.Default;
		private ImageList imageList = null;
		private Color imageTransparentColor = Color.Transparent;
		private SubObjectPropChangeEventHandler subObjectPropChangeHandler = null;
		private Infragistics.Shared.PropertyChangedEventHandler propertyChangedHandler = null;

		// The plain WinForms control that shows the text and takes input.
		private Control hosted = null;
		/// <summary>
		/// Re-entrancy guard: true while this class writes to the hosted control, so the hosted
		/// TextChanged and selection handlers ignore those writes.
		/// </summary>
		private bool syncingHosted = false;
		/// <summary>
		/// Depth of nested BeginUpdate calls; while above zero, FillHostedList and
		/// ShowTextInHostedControl do nothing.
		/// </summary>
		private int updateLevel = 0;

		#endregion // Members

		#region Events

		public event EventHandler ValueChanged;
		public event BeforeExitEditModeEventHandler BeforeExitEditMode;
		public event EventHandler AfterExitEditMode;
		public event EventHandler AfterEnterEditMode;

		#endregion // Events

		#region Constructor

		/// <summary>
		/// ControlEditor calls the abstract CreateEditorWithText here, before any derived
		/// constructor body has run, so overrides must not rely on state their own constructor
		/// sets.
		/// </summary>
		protected TextEditorControlBase()
		{
			this.SetStyle( ControlStyles.Selectable, true );
			this.ControlEditor.ValueChanged += new EventHandler( this.OnValueChanged );
			this.ControlEditor.BeforeExitEditMode += new BeforeExitEditModeEventHandler( this.OnBeforeExitEditMode );
			this.ControlEditor.AfterEnterEditMode += new EventHandler( this.OnAfterEnterEditMode );
			this.ControlEditor.KeyDown += new KeyEventHandler( this.OnEditorKeyDown );
		}

		#endregion // Constructor

		#region Editor and owner

		protected abstract EditorWithText CreateEditorWithText();
		protected abstract EditorWithText CreateEditorWithText( EmbeddableEditorOwnerBase owner );
		protected abstract EmbeddableEditorOwnerBase CreateOwner();

		/// <summary>The editor the control itself uses.</summary>
		protected internal EditorWithText ControlEditor
		{
			get
			{
				if ( this.editor == null )
					this.editor = this.CreateEditorWithText();
				return this.editor;
			}
		}

		/// <summary>The editor, with this control's owner, handed out to other controls.</summary>
		protected internal EditorWithText ProvidedEditor
		{
			get
			{
				if ( this.providedEditor == null )
					this.providedEditor = this.CreateEditorWithText( this.Owner );
				return this.providedEditor;
			}
		}

		/// <summary>
		/// Hands out ProvidedEditor, never ControlEditor, so embedding elsewhere does not share the
		/// control's own editor.
		/// </summary>
		EmbeddableEditorBase IProvidesEmbeddableEditor.Editor { get { return this.ProvidedEditor; } }

		internal ControlUIElementBase GetControlUIElement()
		{
			return this.ControlUIElement;
		}

		protected internal EmbeddableEditorOwnerBase Owner
		{
			get
			{
				if ( this.owner == null )
					this.owner = this.CreateOwner();
				return this.owner;
			}
		}

		#endregion // Editor and owner

		#region Text

		/// <summary>The text kept by the control (empty when none).</summary>
		protected internal string GetText()
		{
			// A null textValue reads as the empty string, which the hosted-control comparisons
			// depend on.
			return this.textValue == null ? string.Empty : this.textValue;
		}

		/// <summary>Stores the text and shows it in the hosted control.</summary>
		protected internal void SetText( string text )
		{
			// Raises no TextChanged; it only stores the text and mirrors it.
			this.textValue = text;
			this.ShowTextInHostedControl();
		}

		protected override void OnTextChanged( EventArgs e )
		{
			// The hosted control is updated before base raises TextChanged, so handlers reading it
			// see the new text.
			this.ShowTextInHostedControl();
			base.OnTextChanged( e );
		}

		#endregion // Text

		#region Properties

		[Browsable(false)]
		public bool Modified { get { return this.modified; } set { this.modified = value; } }

		[LocalizedCategory("LC_Behavior")]
		public bool Nullable { get { return this.nullable; } set { this.nullable = value; } }

		[LocalizedCategory("LC_Behavior")]
		public string NullText { get { return this.nullText; } set { this.nullText = value; } }

		[LocalizedCategory("LC_Behavior")]
		public CharacterCasing CharacterCasing
		{
			get { return this.characterCasing; }
			// Applies only to a hosted TextBox; the stored value is used when a TextBox is created
			// later.
			set { this.characterCasing = value; TextBox tb = this.hosted as TextBox; if ( tb != null ) tb.CharacterCasing = value; }
		}

		[LocalizedCategory("LC_Behavior")]
		public int MaxLength
		{
			get { return this.maxLength; }
			// Zero or negative maps to 32767 on the TextBox, e.g. MaxLength = 0 gives 32767 and
			// MaxLength = 20 gives 20.
			set { this.maxLength = value; TextBox tb = this.hosted as TextBox; if ( tb != null ) tb.MaxLength = value > 0 ? value : 32767; }
		}

		[LocalizedCategory("LC_Behavior")]
		public bool ReadOnly
		{
			get { return this.readOnly; }
			set
			{
				this.readOnly = value;
				TextBox tb = this.hosted as TextBox;
				if ( tb != null ) tb.ReadOnly = value;
				this.NotifyPropChange( PropertyID.ReadOnly );
			}
		}

		[LocalizedCategory("LC_Behavior")]
		public bool AlwaysInEditMode
		{
			get { return this.alwaysInEditMode; }
			set { if ( this.alwaysInEditMode != value ) { this.alwaysInEditMode = value; this.NotifyPropChange( PropertyID.AlwaysInEditMode ); } }
		}

		[LocalizedCategory("LC_Behavior")]
		public bool AutoSize
		{
			get { return this.autoSize; }
			// The value is stored before AutoSizeControl runs, because that method reads it;
			// turning it off leaves the current height unchanged.
			set { if ( this.autoSize != value ) { this.autoSize = value; this.AutoSizeControl(); this.NotifyPropChange( PropertyID.AutoSize ); } }
		}

		public bool HideSelection { get { return this.hideSelection; } set { this.hideSelection = value; } }

		[LocalizedCategory("LC_Appearance")]
		public UIElementBorderStyle BorderStyle { get { return this.borderStyle; } set { this.borderStyle = value; } }

		internal UIElementBorderStyle BorderStyleResolved
		{
			// Default resolves to Inset.
			get { return this.borderStyle == UIElementBorderStyle.Default ? UIElementBorderStyle.Inset : this.borderStyle; }
		}

		[LocalizedCategory("LC_Appearance")]
		public EmbeddableElementDisplayStyle DisplayStyle { get { return this.displayStyle; } set { this.displayStyle = value; } }

		public ImageList ImageList { get { return this.imageList; } set { this.imageList = value; } }

		public Color ImageTransparentColor
		{
			get { return this.imageTransparentColor; }
			set { if ( this.imageTransparentColor != value ) { this.imageTransparentColor = value; this.NotifyPropChange( PropertyID.ImageTransparentColor ); } }
		}

		/// <summary>
		/// When true, the hosted TextBox is created multiline and AutoSizeControl leaves the height
		/// alone.
		/// </summary>
		protected internal virtual bool IsMultiline { get { return false; } }

		internal bool IsDesignMode { get { return this.DesignMode; } }

		[Browsable(false)]
		public bool IsInEditMode { get { return this.ControlEditor.IsInEditMode; } }

		/// <summary>Set while the control ignores mouse input (e.g. during a drop-down).</summary>
		internal bool BypassMouseHandling { get { return this.bypassMouseHandlingValue; } }
		internal bool bypassMouseHandlingValue = false;

		#endregion // Properties

		#region Appearance

		/// <summary>Fills in the control's appearance, then its colours, for what is requested.</summary>
		public void ResolveAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			// Goes through the virtual resolver so derived controls can add their own layers.
			this.ResolveControlAppearance( ref appearance, ref requestedProps );
		}

		protected internal virtual void ResolveControlAppearance( ref AppearanceData appData, ref AppearancePropFlags requestedProps )
		{
			// The Appearance is merged first; any BackColor or ForeColor flag still set afterwards
			// is filled from the control's colour and cleared, so later resolvers treat it as
			// done.
			if ( this.HasAppearance )
				this.Appearance.MergeData( ref appData, ref requestedProps );

			if ( ( requestedProps & AppearancePropFlags.BackColor ) != 0 ) { appData.BackColor = this.BackColor; requestedProps &= ~AppearancePropFlags.BackColor; }
			if ( ( requestedProps & AppearancePropFlags.ForeColor ) != 0 ) { appData.ForeColor = this.ForeColor; requestedProps &= ~AppearancePropFlags.ForeColor; }
		}

		/// <summary>Fills a still requested font from the control's font.</summary>
		protected void ResolveRemainingFontSettings( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			// Returns at once unless the font is requested; only name, size, bold and italic are
			// copied, then the flag is cleared.
			if ( ( requestedProps & AppearancePropFlags.FontData ) == 0 )
				return;
			FontData font = new FontData();
			font.Name = this.Font.Name;
			font.SizeInPoints = this.Font.SizeInPoints;
			font.Bold = this.Font.Bold ? DefaultableBoolean.True : DefaultableBoolean.False;
			font.Italic = this.Font.Italic ? DefaultableBoolean.True : DefaultableBoolean.False;
			appearance.FontData = font;
			requestedProps &= ~AppearancePropFlags.FontData;
		}

		/// <summary>Passes mouse-downs on the editor element on as the control's MouseDown.</summary>
		internal void HookIntoEditorMouseEvents( EmbeddableUIElementBase element )
		{
			// Forwards the element's MouseArgs so MouseDown subscribers of the control see clicks
			// on the element.
			element.MouseDown += delegate( object sender, EmbeddableMouseDownEventArgs e ) { this.OnMouseDown( e.MouseArgs ); };
		}

		protected override void ApplyAppearance()
		{
			base.ApplyAppearance();
			if ( this.hosted != null )
			{
				// A back colour is copied only when fully opaque (alpha 255), because standard
				// TextBox and ComboBox controls do not accept translucent back colours.
				if ( this.BackColor.A == 255 )
					this.hosted.BackColor = this.BackColor;
				this.hosted.ForeColor = this.ForeColor;
				this.hosted.Font = this.Font;
			}
		}

		protected SubObjectPropChangeEventHandler SubObjectPropChangeHandler
		{
			get
			{
				// Cached so the same delegate instance is used each time it is added or removed.
				if ( this.subObjectPropChangeHandler == null )
					this.subObjectPropChangeHandler = new SubObjectPropChangeEventHandler( this.OnSubObjectPropChanged );
				return this.subObjectPropChangeHandler;
			}
		}

		protected virtual void OnSubObjectPropChanged( PropChangeInfo propChangeInfo )
		{
			if ( this.mainElement != null )
				this.mainElement.DirtyChildElements( true );
		}

		protected override void OnAppearanceSubObjectPropChanged( PropChangeInfo info )
		{
			this.OnSubObjectPropChanged( info );
		}

		/// <summary>Handler of the control's own PropertyChanged: redraws the elements.</summary>
		protected Infragistics.Shared.PropertyChangedEventHandler PropertyChangedHandler
		{
			get
			{
				if ( this.propertyChangedHandler == null )
					this.propertyChangedHandler = delegate( object sender, Infragistics.Shared.PropertyChangedEventArgs e )
					{
						if ( this.mainElement != null )
							this.mainElement.DirtyChildElements( true );

						// A changed drop-down style changes the hosted list's style.
						ComboBox box = this.hosted as ComboBox;
						UltraComboEditor combo = this as UltraComboEditor;
						// Only a hosted ComboBox of an UltraComboEditor reacts, and only to
						// DropDownStyle: DropDownList maps to DropDownList, and any other style
						// maps to DropDown; the list is then refilled to resync selection and
						// text.
						if ( box != null && combo != null && object.Equals( e.ChangeInfo.PropId, PropertyID.DropDownStyle ) )
						{
							box.DropDownStyle = combo.DropDownStyle == DropDownStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
							this.FillHostedList();
						}
					};
				return this.propertyChangedHandler;
			}
		}

		#endregion // Appearance

		#region Edit mode and events

		protected virtual void OnValueChanged( object sender, EventArgs args )
		{
			this.FireValueChanged( args );
		}

		protected internal virtual void FireValueChanged( EventArgs e )
		{
			// Copied to a local before the null check, so an unsubscribe between the check and the
			// call cannot leave a null delegate to invoke.
			EventHandler handler = this.ValueChanged;
			if ( handler != null )
				handler( this, e );
		}

		protected virtual void OnBeforeExitEditMode( object sender, BeforeExitEditModeEventArgs args )
		{
			this.FireBeforeExitEditMode( args );
		}

		protected internal virtual void FireBeforeExitEditMode( BeforeExitEditModeEventArgs e )
		{
			BeforeExitEditModeEventHandler handler = this.BeforeExitEditMode;
			if ( handler != null )
				handler( this, e );
		}

		protected virtual void OnAfterEnterEditMode( object sender, EventArgs args )
		{
			this.FireAfterEnterEditMode( args );
		}

		protected internal virtual void FireAfterEnterEditMode( EventArgs e )
		{
			EventHandler handler = this.AfterEnterEditMode;
			if ( handler != null )
				handler( this, e );
		}

		protected virtual void OnEditorKeyDown( object sender, KeyEventArgs args )
		{
			// Key-downs from the editor are routed through the control's OnKeyDown, so its KeyDown
			// subscribers see them.
			this.OnKeyDown( args );
		}

		/// <summary>Leaves edit mode, applying the edit; true when the control is out of edit mode.</summary>
		public bool ExitEditMode()
		{
			// Already out of edit mode counts as success without calling the editor.
			if ( !this.ControlEditor.IsInEditMode )
				return true;
			return this.ControlEditor.ExitEditMode( false, true );
		}

		internal bool InternalIsInputKey( Keys keyData )
		{
			// Exposes the protected IsInputKey to other classes in the assembly.
			return this.IsInputKey( keyData );
		}

		#endregion // Edit mode and events

		#region BeginUpdate/EndUpdate

		/// <summary>Stops showing changes (e.g. while many items are added) until EndUpdate.</summary>
		public void BeginUpdate()
		{
			this.updateLevel++;
		}

		/// <summary>Shows the changes made since BeginUpdate.</summary>
		public void EndUpdate()
		{
			// Only the outermost EndUpdate refreshes. For example, Begin, Begin, End leaves the
			// level at 1 and does nothing; the next End reaches 0, then refills the list and
			// reshows the text. An unmatched End at level 0 returns without going negative.
			if ( this.updateLevel == 0 || --this.updateLevel > 0 )
				return;
			this.FillHostedList();
			this.ShowTextInHostedControl();
		}

		#endregion // BeginUpdate/EndUpdate

		#region Layout and focus

		/// <summary>Sizes the control's height to its font when AutoSize is on (single-line only).</summary>
		protected internal virtual void AutoSizeControl()
		{
			if ( !this.autoSize || this.IsMultiline )
				return;
			// Height is font height plus 8, e.g. a font 13 pixels high gives 21, the default
			// drop-down height; the assignment is skipped when the height already matches.
			int height = this.Font.Height + 8;
			if ( this.Height != height )
				this.Height = height;
		}

		/// <summary>The form that holds the control, if any.</summary>
		internal static Form GetParentForm( Control control )
		{
			return control == null ? null : control.FindForm();
		}

		/// <summary>True when the control sits inside a UserControl.</summary>
		internal static bool IsOnUserControl( Control control )
		{
			// Starts from the parent, so a control that is itself a UserControl does not count.
			for ( Control c = control == null ? null : control.Parent; c != null; c = c.Parent )
				if ( c is UserControl )
					return true;
			return false;
		}

		internal void SetFocusToNextControl( bool forward )
		{
			Form form = GetParentForm( this );
			// Moves by tab stops only, into nested containers, and wraps around at the end of the
			// form.
			if ( form != null )
				form.SelectNextControl( this, forward, true, true, true );
		}

		protected override void OnCreateControl()
		{
			// The hosted control is created before base creation runs, so it exists and shows the
			// text once the control is created.
			this.EnsureHostedControl();
			base.OnCreateControl();
		}

		/// <summary>
		/// Focus on the control moves on to the hosted input control; GotFocus is raised once that
		/// control has the focus.
		/// </summary>
		protected override void OnGotFocus( EventArgs e )
		{
			// On first focus the hosted control is focused and GotFocus is held back. The hosted
			// GotFocus forwarder then calls back in; now hosted.Focused is true, so the event is
			// raised once.
			if ( this.hosted != null && !this.hosted.Focused )
			{
				this.hosted.Focus();
				return;
			}
			base.OnGotFocus( e );
		}

		protected override void OnEnabledChanged( EventArgs e )
		{
			base.OnEnabledChanged( e );
			// Keeps the hosted control's Enabled in step with the control.
			if ( this.hosted != null )
				this.hosted.Enabled = this.Enabled;
		}

		protected override void OnFontChanged( EventArgs e )
		{
			base.OnFontChanged( e );
			if ( this.hosted != null )
				this.hosted.Font = this.Font;
			// A new font changes the autosize height.
			this.AutoSizeControl();
		}

		protected override void OnBackColorChanged( EventArgs e ) { base.OnBackColorChanged( e ); if ( this.hosted != null && this.BackColor.A == 255 ) this.hosted.BackColor = this.BackColor; }
		protected override void OnForeColorChanged( EventArgs e ) { base.OnForeColorChanged( e ); if ( this.hosted != null ) this.hosted.ForeColor = this.ForeColor; }

		#endregion // Layout and focus

		#region Hosted input control

		/// <summary>
		/// Creates the input control: a ComboBox for a combo editor, else a TextBox. It fills the control,
		/// and its events are passed on as the control's own.
		/// </summary>
		private void EnsureHostedControl()
		{
			if ( this.hosted != null )
				return;

			// The type check on this, not a flag, decides between ComboBox and TextBox.
			UltraComboEditor combo = this as UltraComboEditor;
			if ( combo != null )
			{
				ComboBox box = new ComboBox();
				box.DropDownStyle = combo.DropDownStyle == DropDownStyle.DropDownList ? ComboBoxStyle.DropDownList : ComboBoxStyle.DropDown;
				// Refilled on each drop-down, so the list matches the items even after updates the
				// control did not see.
				box.DropDown += delegate { this.FillHostedList(); };
				box.SelectionChangeCommitted += delegate { this.OnHostedSelectionCommitted( box.SelectedIndex ); };
				box.TextChanged += delegate
				{
					// Text is taken only when no item is selected in an editable style; picking an
					// item goes through SelectionChangeCommitted instead.
					if ( !this.syncingHosted && box.DropDownStyle != ComboBoxStyle.DropDownList && box.SelectedIndex < 0 )
						this.TakeHostedText( box.Text );
				};
				this.hosted = box;
				// Any change to the value list refills the hosted list, unless an update is open.
				combo.ValueList.ListChanged += delegate { this.FillHostedList(); };
				this.FillHostedList();
			}
			else
			{
				TextBox box = new TextBox();
				box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
				box.CharacterCasing = this.characterCasing;
				box.ReadOnly = this.readOnly;
				box.Multiline = this.IsMultiline;
				// Left at the TextBox default when maxLength is zero.
				if ( this.maxLength > 0 ) box.MaxLength = this.maxLength;
				// Skipped while syncing, so text written by this class is not mistaken for typing.
				box.TextChanged += delegate { if ( !this.syncingHosted ) this.TakeHostedText( box.Text ); };
				this.hosted = box;
			}

			this.hosted.Dock = DockStyle.Fill;
			this.hosted.Font = this.Font;
			this.hosted.Enabled = this.Enabled;
			// Input events of the hosted control are raised as the control's own, since the hosted
			// control covers it completely.
			this.hosted.KeyDown += delegate( object s, KeyEventArgs e ) { this.OnKeyDown( e ); };
			this.hosted.KeyPress += delegate( object s, KeyPressEventArgs e ) { this.OnKeyPress( e ); };
			this.hosted.KeyUp += delegate( object s, KeyEventArgs e ) { this.OnKeyUp( e ); };
			this.hosted.Click += delegate { this.OnClick( EventArgs.Empty ); };
			this.hosted.DoubleClick += delegate { this.OnDoubleClick( EventArgs.Empty ); };
			this.hosted.GotFocus += delegate { this.OnGotFocus( EventArgs.Empty ); };
			this.hosted.LostFocus += delegate { this.OnLostFocus( EventArgs.Empty ); };
			this.Controls.Add( this.hosted );
			// Added to Controls first, then the current text is shown in it.
			this.ShowTextInHostedControl();
		}

		/// <summary>Lists the combo editor's items in the hosted ComboBox.</summary>
		private void FillHostedList()
		{
			UltraComboEditor combo = this as UltraComboEditor;
			ComboBox box = this.hosted as ComboBox;
			// Does nothing except for a combo with a hosted ComboBox outside BeginUpdate;
			// EndUpdate calls it again once the level returns to 0.
			if ( combo == null || box == null || this.updateLevel > 0 )
				return;

			// Clearing and re-adding items fire hosted events; the flag keeps them from changing
			// the control, and finally resets it even if filling throws.
			this.syncingHosted = true;
			try
			{
				box.BeginUpdate();
				box.Items.Clear();
				foreach ( ValueListItem item in combo.Items )
					box.Items.Add( combo.GetValueListItemDisplayString( item ) );
				box.EndUpdate();
				// An index beyond the list becomes -1, e.g. SelectedIndex 5 with 3 items selects
				// nothing; -1 stays -1.
				box.SelectedIndex = combo.SelectedIndex < box.Items.Count ? combo.SelectedIndex : -1;
				// With nothing selected in an editable style, the control's free text is shown
				// instead.
				if ( box.DropDownStyle != ComboBoxStyle.DropDownList && box.SelectedIndex < 0 && box.Text != this.GetText() )
					box.Text = this.GetText();
			}
			finally
			{
				this.syncingHosted = false;
			}
		}

		/// <summary>The user picked an item in the list: it becomes the selected item.</summary>
		private void OnHostedSelectionCommitted( int index )
		{
			UltraComboEditor combo = this as UltraComboEditor;
			// Ignored while syncing, for non-combo controls, and for a commit with no item.
			if ( this.syncingHosted || combo == null || index < 0 )
				return;
			// The selection is set before the event is raised, so handlers read the new index.
			combo.SelectedIndex = index;
			combo.FireSelectionChangeCommitted( EventArgs.Empty );
		}

		/// <summary>The user typed: the typed text becomes the control's text.</summary>
		private void TakeHostedText( string text )
		{
			// Skips read-only controls and unchanged text, so Modified is not set by a no-op.
			if ( this.readOnly || text == this.GetText() )
				return;
			this.Text = text;
			this.Modified = true;
		}

		/// <summary>Shows the control's current text (and, for a combo, its selection) in the hosted control.</summary>
		private void ShowTextInHostedControl()
		{
			// Skipped with no hosted control, when re-entered during a sync, or inside an open
			// update.
			if ( this.hosted == null || this.syncingHosted || this.updateLevel > 0 )
				return;

			this.syncingHosted = true;
			try
			{
				ComboBox box = this.hosted as ComboBox;
				UltraComboEditor combo = this as UltraComboEditor;
				if ( box != null && combo != null )
				{
					int index = combo.SelectedIndex;
					// A list whose count differs from the items is refilled first.
					if ( box.Items.Count != combo.Items.Count )
					{
						this.syncingHosted = false;
						this.FillHostedList();
						// FillHostedList resets the flag to false when it finishes, so it is set
						// again to guard the writes below.
						this.syncingHosted = true;
					}
					// Same clamp as in FillHostedList: an index past the list selects nothing.
					box.SelectedIndex = index < box.Items.Count ? index : -1;
					if ( box.DropDownStyle != ComboBoxStyle.DropDownList && index < 0 && box.Text != this.GetText() )
						box.Text = this.GetText();
				}
				else if ( this.hosted.Text != this.GetText() )
				{
					// TextBox path: written only when different, to avoid needless hosted
					// TextChanged events.
					this.hosted.Text = this.GetText();
				}
			}
			finally
			{
				this.syncingHosted = false;
			}
		}

		#endregion // Hosted input control
	}
}
