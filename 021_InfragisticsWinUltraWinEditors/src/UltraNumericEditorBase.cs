using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using Infragistics.Shared;
using Infragistics.Win;
using Infragistics.Win.UltraWinMaskedEdit;

namespace Infragistics.Win.UltraWinEditors
{
	#region ValidationErrorEventArgs

	/// <summary>
	/// Event arguments of ValidationError: the text that failed and whether focus stays in the control.
	/// </summary>
	public class ValidationErrorEventArgs : EventArgs
	{
		private readonly string invalidText;
		private readonly object lastValidValue;
		private bool retainFocus = true;
		private bool beep = true;

		public ValidationErrorEventArgs( string invalidText, object lastValidValue )
		{
			this.invalidText = invalidText;
			this.lastValidValue = lastValidValue;
		}

		/// <summary>The text that could not be taken as a value.</summary>
		public string InvalidText { get { return this.invalidText; } }

		/// <summary>The value the control held before the edit.</summary>
		public object LastValidValue { get { return this.lastValidValue; } }

		/// <summary>True (the default) keeps the focus in the control.</summary>
		public bool RetainFocus { get { return this.retainFocus; } set { this.retainFocus = value; } }

		/// <summary>True (the default) sounds a beep.</summary>
		public bool Beep { get { return this.beep; } set { this.beep = value; } }
	}

	public delegate void ValidationErrorEventHandler( object sender, ValidationErrorEventArgs e );

	#endregion // ValidationErrorEventArgs

	/// <summary>
	/// Base class of the numeric and currency editors. The value is kept in editorValue; it is shown,
	/// formatted, in a hosted TextBox, where the user types. A typed text that is no number, or a number
	/// outside MinValue..MaxValue, is reported through ValidationError when the user leaves the control.
	/// </summary>
	public abstract class UltraNumericEditorBase : UltraWinEditorMaskedControlBase
	{
		#region Members

		protected object editorValue = 0;
		protected NumericEditorOwnerBase embeddableOwner = null;
		protected bool isProcessingEditorValueChanged = false;

		private EditorWithMask editor = null;
		protected UltraNumericEditorUIElement mainElement = null;
		private TextBox textBox = null;
		private bool syncingText = false;
		private bool nullable = false;
		private string nullText = string.Empty;
		private string formatString = null;
		private IFormatProvider formatProvider = null;
		private string maskInput = null;
		private MaskMode maskDataMode = MaskMode.Raw;
		private MaskMode maskDisplayMode = MaskMode.Raw;
		private MaskMode maskClipMode = MaskMode.Raw;
		private char promptChar = '_';
		private UIElementBorderStyle borderStyle = UIElementBorderStyle.Default;
		private UIElementButtonStyle buttonStyle = UIElementButtonStyle.Default;
		private EmbeddableElementDisplayStyle displayStyle = EmbeddableElementDisplayStyle.Default;
		private ImageList imageList = null;
		private Color imageTransparentColor = Color.Transparent;
		private AppearanceHolder buttonAppearance = null;
		private ButtonDisplayStyle spinButtonDisplayStyle = ButtonDisplayStyle.Never;

		#endregion // Members

		#region Events

		public event EventHandler ValueChanged;

		/// <summary>Raised when the typed text is no valid value for the control.</summary>
		public event ValidationErrorEventHandler ValidationError;

		#endregion // Events

		#region Constructor

		protected UltraNumericEditorBase()
		{
			this.SetStyle( ControlStyles.Selectable, true );
			this.mainElement = new UltraNumericEditorUIElement( this );
			this.Editor.ValueChanged += new EventHandler( this.EditorValueChanged );
		}

		#endregion // Constructor

		#region Abstract members

		protected internal abstract NumericEditorOwnerBase Owner { get; }
		protected internal abstract object InternalValue { get; set; }
		protected internal abstract object InternalMinValue { get; }
		protected internal abstract object InternalMaxValue { get; }
		protected internal abstract void CreateEmbeddableEditorOwner();

		#endregion // Abstract members

		#region Editor

		/// <summary>The masked editor that formats the value; its default owner is this control's owner.</summary>
		[Browsable(false)]
		public EditorWithMask Editor
		{
			get
			{
				if ( this.editor == null )
				{
					this.editor = new EditorWithMask( new DeferredOwner( this ) );
				}
				return this.editor;
			}
		}

		// Lets the editor reach the owner once the derived control has made it.
		private sealed class DeferredOwner : EmbeddableEditorOwnerBase
		{
			private readonly UltraNumericEditorBase control;
			public DeferredOwner( UltraNumericEditorBase control ) { this.control = control; }
			public override Control GetControl( object ownerContext ) { return this.control; }
			public override object GetValue( object ownerContext ) { return this.control.Owner.GetValue( ownerContext ); }
			public override Type GetDataType( object ownerContext ) { return this.control.Owner.GetDataType( ownerContext ); }
			public override bool IsEnabled( object ownerContext ) { return this.control.Enabled; }
			public override void GetFormatInfo( object ownerContext, out string format, out IFormatProvider provider ) { this.control.Owner.GetFormatInfo( ownerContext, out format, out provider ); }
			public override bool ResolveAppearance( object ownerContext, ref AppearanceData appearance, ref AppearancePropFlags requestedProps, EmbeddableEditorArea area, bool hotTracking, string customArea )
			{ return this.control.Owner.ResolveAppearance( ownerContext, ref appearance, ref requestedProps, area, hotTracking, customArea ); }
		}

		[Browsable(false)]
		public UltraNumericEditorUIElement UIElement { get { return this.mainElement; } }

		protected internal override EditorWithMask GetEditor() { return this.Editor; }
		protected internal override MaskMode GetMaskDisplayMode() { return this.maskDisplayMode; }
		protected internal override bool GetNullable() { return this.nullable; }
		protected internal override string GetNullText() { return this.nullText; }
		protected internal override object GetValue() { return this.InternalValue; }
		protected internal override void SetValue( object newVal ) { this.InternalValue = newVal; }
		protected internal override UIElement GetUIElement() { return this.mainElement; }
		protected internal override EmbeddableEditorOwnerBase GetOwner() { return this.Owner; }

		/// <summary>The stand-in editor has no in-place edit mode; the hosted TextBox takes the input.</summary>
		internal override bool EnterEditMode()
		{
			if ( this.textBox != null && !this.textBox.Focused )
				this.textBox.Focus();
			return false;
		}

		#endregion // Editor

		#region Properties

		[LocalizedCategory("LC_Behavior")]
		public bool Nullable { get { return this.nullable; } set { this.nullable = value; } }

		[LocalizedCategory("LC_Behavior")]
		public string NullText { get { return this.nullText; } set { this.nullText = value; this.ShowValue(); } }

		/// <summary>Format applied to the value when it is shown.</summary>
		[LocalizedCategory("LC_Appearance")]
		public string FormatString
		{
			get { return this.formatString; }
			set { if ( this.formatString != value ) { this.formatString = value; this.NotifyPropChange( PropertyID.FormatString ); this.ShowValue(); } }
		}

		/// <summary>Culture used to show and read the value (the current culture when not set).</summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public IFormatProvider FormatProvider
		{
			get { return this.formatProvider != null ? this.formatProvider : CultureInfo.CurrentCulture; }
			set { this.formatProvider = value; this.ShowValue(); }
		}

		[LocalizedCategory("LC_Behavior")]
		public string MaskInput
		{
			get { return this.maskInput; }
			set { if ( this.maskInput != value ) { this.maskInput = value; this.NotifyPropChange( PropertyID.MaskInput ); } }
		}

		public MaskMode MaskDataMode { get { return this.maskDataMode; } set { this.maskDataMode = value; } }
		public MaskMode MaskDisplayMode { get { return this.maskDisplayMode; } set { this.maskDisplayMode = value; } }
		public MaskMode MaskClipMode { get { return this.maskClipMode; } set { this.maskClipMode = value; } }

		[LocalizedCategory("LC_Appearance")]
		public char PromptChar
		{
			get { return this.promptChar; }
			set { if ( this.promptChar != value ) { this.promptChar = value; this.NotifyPropChange( PropertyID.PromptChar ); } }
		}

		/// <summary>When spin buttons show (the stand-in shows none; the value is typed).</summary>
		public ButtonDisplayStyle SpinButtonDisplayStyle { get { return this.spinButtonDisplayStyle; } set { this.spinButtonDisplayStyle = value; } }

		public UIElementBorderStyle BorderStyle { get { return this.borderStyle; } set { this.borderStyle = value; } }
		internal UIElementBorderStyle BorderStyleResolved { get { return this.borderStyle == UIElementBorderStyle.Default ? UIElementBorderStyle.Inset : this.borderStyle; } }
		public UIElementButtonStyle ButtonStyle { get { return this.buttonStyle; } set { this.buttonStyle = value; } }
		internal UIElementButtonStyle ButtonStyleResolved { get { return this.buttonStyle == UIElementButtonStyle.Default ? UIElementButtonStyle.WindowsXPCommandButton : this.buttonStyle; } }
		public EmbeddableElementDisplayStyle DisplayStyle { get { return this.displayStyle; } set { this.displayStyle = value; } }
		public ImageList ImageList { get { return this.imageList; } set { this.imageList = value; } }
		public Color ImageTransparentColor { get { return this.imageTransparentColor; } set { this.imageTransparentColor = value; } }
		internal bool IsDesignMode { get { return this.DesignMode; } }

		public AppearanceBase ButtonAppearance
		{
			get
			{
				if ( this.buttonAppearance == null )
					this.buttonAppearance = new AppearanceHolder();
				return this.buttonAppearance.Appearance;
			}
			set { this.ButtonAppearance.GetType(); this.buttonAppearance.Appearance = value; }
		}

		protected override Size DefaultSize { get { return new Size( 100, 21 ); } }

		#endregion // Properties

		#region Appearance

		public void ResolveAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			if ( this.HasAppearance )
				this.Appearance.MergeData( ref appearance, ref requestedProps );
			if ( ( requestedProps & AppearancePropFlags.BackColor ) != 0 ) { appearance.BackColor = this.BackColor; requestedProps &= ~AppearancePropFlags.BackColor; }
			if ( ( requestedProps & AppearancePropFlags.ForeColor ) != 0 ) { appearance.ForeColor = this.ForeColor; requestedProps &= ~AppearancePropFlags.ForeColor; }
		}

		public void ResolveButtonAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			if ( this.buttonAppearance != null && this.buttonAppearance.HasAppearance )
				this.buttonAppearance.Appearance.MergeData( ref appearance, ref requestedProps );
		}

		protected override void ApplyAppearance()
		{
			base.ApplyAppearance();
			if ( this.textBox != null )
			{
				if ( this.BackColor.A == 255 )
					this.textBox.BackColor = this.BackColor;
				this.textBox.ForeColor = this.ForeColor;
				this.textBox.Font = this.Font;
				this.textBox.TextAlign = this.HasAppearance && this.Appearance.TextHAlign == HAlign.Left ? HorizontalAlignment.Left : HorizontalAlignment.Right;
			}
		}

		#endregion // Appearance

		#region Value handling

		/// <summary>True when the value lies within InternalMinValue..InternalMaxValue.</summary>
		protected internal bool IsValueWithinMinMaxRange( object value )
		{
			if ( value == null || value is DBNull )
				return true;
			return CompareNumbers( value, this.InternalMinValue ) >= 0 && CompareNumbers( value, this.InternalMaxValue ) <= 0;
		}

		private static int CompareNumbers( object a, object b )
		{
			if ( b == null )
				return 0;
			try
			{
				return decimal.Compare( Convert.ToDecimal( a, CultureInfo.InvariantCulture ), Convert.ToDecimal( b, CultureInfo.InvariantCulture ) );
			}
			catch ( OverflowException )
			{
				return Convert.ToDouble( a, CultureInfo.InvariantCulture ).CompareTo( Convert.ToDouble( b, CultureInfo.InvariantCulture ) );
			}
		}

		protected internal virtual void FireValueChanged( EventArgs e )
		{
			EventHandler handler = this.ValueChanged;
			if ( handler != null )
				handler( this, e );
		}

		/// <summary>The editor's value changed (the user typed a valid number): it becomes the control's value.</summary>
		protected virtual void OnValueChanged( object sender, EventArgs args )
		{
			this.editorValue = this.Editor.Value;
			this.FireValueChanged( args );
		}

		private void EditorValueChanged( object sender, EventArgs args )
		{
			this.isProcessingEditorValueChanged = true;
			try
			{
				this.OnValueChanged( sender, args );
			}
			finally
			{
				this.isProcessingEditorValueChanged = false;
			}
		}

		protected virtual void FireValidationError( ValidationErrorEventArgs e )
		{
			ValidationErrorEventHandler handler = this.ValidationError;
			if ( handler != null )
				handler( this, e );
		}

		/// <summary>
		/// Reads a typed text as a value of the owner's data type; false when it is no number. Empty text
		/// reads as null.
		/// </summary>
		internal bool TryParse( string text, out object value )
		{
			value = null;
			if ( text == null || text.Trim().Length == 0 )
				return true;

			string clean = text.Trim();
			if ( this.promptChar != ' ' )
				clean = clean.Replace( this.promptChar.ToString(), string.Empty );

			decimal number;
			if ( !decimal.TryParse( clean, NumberStyles.Currency, this.FormatProvider, out number ) )
				return false;

			try
			{
				value = Convert.ChangeType( number, this.Owner.GetDataType( null ), CultureInfo.InvariantCulture );
				return true;
			}
			catch ( OverflowException )
			{
				return false;
			}
		}

		#endregion // Value handling

		#region Hosted TextBox

		protected override void OnCreateControl()
		{
			if ( this.textBox == null )
			{
				this.textBox = new TextBox();
				this.textBox.Dock = DockStyle.Fill;
				this.textBox.TextAlign = HorizontalAlignment.Right;
				this.textBox.Font = this.Font;
				this.textBox.Enabled = this.Enabled;
				this.textBox.ReadOnly = this.ReadOnly;
				this.textBox.TextChanged += new EventHandler( this.TextBox_TextChanged );
				this.textBox.GotFocus += delegate
				{
					// The value is shown as typed (unformatted) while the user edits it.
					this.ShowValue();
					this.textBox.SelectAll();
					this.OnGotFocus( EventArgs.Empty );
				};
				this.textBox.LostFocus += delegate { this.OnLostFocus( EventArgs.Empty ); };
				this.textBox.Validating += new CancelEventHandler( this.TextBox_Validating );
				this.textBox.LostFocus += delegate { this.ShowValue(); };
				this.textBox.KeyDown += delegate( object s, KeyEventArgs e ) { this.OnKeyDown( e ); };
				this.textBox.KeyPress += delegate( object s, KeyPressEventArgs e ) { this.OnKeyPress( e ); };
				this.textBox.KeyUp += delegate( object s, KeyEventArgs e ) { this.OnKeyUp( e ); };
				this.Controls.Add( this.textBox );
				this.ApplyAppearance();
				this.ShowValue();
			}
			base.OnCreateControl();
		}

		/// <summary>
		/// Focus on the control moves on to the TextBox; GotFocus is raised once the TextBox has the
		/// focus (the editor is then in edit mode, so SelectAll selects the typed text).
		/// </summary>
		protected override void OnGotFocus( EventArgs e )
		{
			if ( this.textBox != null && !this.textBox.Focused )
			{
				this.textBox.Focus();
				return;
			}
			base.OnGotFocus( e );
		}

		protected override void OnEnabledChanged( EventArgs e )
		{
			if ( this.textBox != null )
				this.textBox.Enabled = this.Enabled;
			base.OnEnabledChanged( e );
		}

		protected override void OnFontChanged( EventArgs e )
		{
			base.OnFontChanged( e );
			if ( this.textBox != null )
				this.textBox.Font = this.Font;
		}

		/// <summary>Shows the value: as typed while the user edits, formatted otherwise.</summary>
		internal void ShowValue()
		{
			if ( this.textBox == null || this.syncingText )
				return;

			object value = this.InternalValue;
			string text;
			if ( value == null )
				text = this.nullText;
			else if ( this.textBox.Focused )
				text = Convert.ToString( value, this.FormatProvider );
			else
				text = this.Editor.DataValueToText( value, this.Owner, this );

			if ( this.textBox.Text != text )
			{
				this.syncingText = true;
				try { this.textBox.Text = text; }
				finally { this.syncingText = false; }
			}
			this.textBox.ReadOnly = this.ReadOnly;
		}

		private void TextBox_TextChanged( object sender, EventArgs e )
		{
			if ( this.syncingText || this.ReadOnly )
				return;

			// A typed text that is a number within range becomes the value at once, through the editor.
			object typed;
			if ( !this.TryParse( this.textBox.Text, out typed ) || typed == null || !this.IsValueWithinMinMaxRange( typed )
				|| object.Equals( typed, this.InternalValue ) )
				return;

			this.syncingText = true;
			try
			{
				// The editor raises ValueChanged when it takes a new value; when it already holds the
				// typed one (the control's value was set from code since), the change is passed on here.
				if ( object.Equals( this.Editor.Value, typed ) )
					this.EditorValueChanged( this.Editor, EventArgs.Empty );
				else
					this.Editor.Value = typed;
			}
			finally { this.syncingText = false; }
		}

		private void TextBox_Validating( object sender, CancelEventArgs e )
		{
			object typed;
			string text = this.textBox.Text;
			bool parsed = this.TryParse( text, out typed );

			if ( parsed && typed == null && this.nullable )
			{
				this.InternalValue = null;
				return;
			}

			if ( parsed && typed != null && this.IsValueWithinMinMaxRange( typed ) )
			{
				if ( !object.Equals( typed, this.InternalValue ) )
					this.InternalValue = typed;
				return;
			}

			// No number, an empty text where none is allowed, or a number out of range.
			ValidationErrorEventArgs args = new ValidationErrorEventArgs( text, this.InternalValue );
			this.FireValidationError( args );

			if ( args.Beep )
				System.Media.SystemSounds.Beep.Play();

			if ( args.RetainFocus )
				e.Cancel = true;
			else
				this.ShowValue();
		}

		#endregion // Hosted TextBox

		#region Size

		protected internal override void AutoSizeControl()
		{
			if ( !this.AutoSize )
				return;
			int height = this.Font.Height + 8;
			if ( this.Height != height )
				this.Height = height;
		}

		#endregion // Size
	}

	/// <summary>
	/// Root UI element of the numeric and currency editors. Laying out its children refreshes the
	/// shown value.
	/// </summary>
	public class UltraNumericEditorUIElement : ControlUIElementBase
	{
		public UltraNumericEditorUIElement( UltraNumericEditorBase control ) : base( control, control ) { }

		protected override void PositionChildElements()
		{
			UltraNumericEditorBase control = (UltraNumericEditorBase)this.Control;
			control.ShowValue();
		}

		protected override void InitAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			( (UltraNumericEditorBase)this.Control ).ResolveAppearance( ref appearance, ref requestedProps );
		}

		internal bool IsMouseOverElement
		{
			get { Control c = this.Control; return c.ClientRectangle.Contains( c.PointToClient( Control.MousePosition ) ); }
		}
	}

	/// <summary>Designer of the numeric and currency editors.</summary>
	public class UltraNumericEditorDesigner : UltraControlDesigner { }
}
