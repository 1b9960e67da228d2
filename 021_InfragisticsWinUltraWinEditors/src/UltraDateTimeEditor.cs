/*
 * A date editor that keeps its value as a boxed DateTime or null and shows it in a hosted
 * DateTimePicker, made when the control is created. The Value setter is the one gate for changes.
 * It converts the input with FormatProvider and checks Nullable and the MinDate..MaxDate range. It
 * then writes the result to the picker through ShowValue and raises ValueChanged. The picker's own
 * changes come back through the same setter, and the syncing flag stops ShowValue's writes from
 * echoing. Bounds, format and the enabled state are copied to the picker whenever it exists, while
 * most other properties are only stored.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Windows.Forms;
using Infragistics.Shared;
using Infragistics.Win;
using Infragistics.Win.UltraWinMaskedEdit;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// A date editor: the value is a DateTime within MinDate..MaxDate (or null when Nullable), shown
	/// and picked in a hosted DateTimePicker.
	/// </summary>
	[LicenseProvider(typeof(UltraLicenseProvider))]
	[UltraLicense("UltraDateTimeEditor")]
	[DefaultProperty("Value")]
	[DefaultEvent("ValueChanged")]
	[Designer(typeof(UltraDateTimeEditorDesigner))]
	public class UltraDateTimeEditor : UltraControlBase, IProvidesEmbeddableEditor, IUltraLicensedComponent
	{
		#region Members

		private UltraLicense license = null;
		private DateTimeEditor dateTimeEditor = null;
		private DateTimeEditorOwner owner = null;
		private UltraDateTimeEditorUIElement mainElement = null;
		/// <summary>
		/// This stays null until OnCreateControl, and every member that touches it checks for null
		/// first.
		/// </summary>
		private DateTimePicker picker = null;
		/// <summary>
		/// This is true only while ShowValue writes into the picker, so the picker's ValueChanged
		/// handler does not send that write back into Value.
		/// </summary>
		private bool syncing = false;
		/// <summary>
		/// This holds null or a boxed DateTime. The starting date is not checked against MinDate or
		/// MaxDate.
		/// </summary>
		private object value = DateTime.Today;
		/// <summary>
		/// Both bounds start at the picker's own limits, the range that Clamp keeps dates inside.
		/// </summary>
		private DateTime minDate = DateTimePicker.MinimumDateTime;
		private DateTime maxDate = DateTimePicker.MaximumDateTime;
		/// <summary>
		/// The picker reads this once at creation to decide ShowCheckBox.
		/// </summary>
		private bool nullable = true;
		private string nullText = string.Empty;
		private bool readOnly = false;
		private bool alwaysInEditMode = false;
		private bool autoSize = true;
		private string formatString = null;
		private IFormatProvider formatProvider = null;
		private string maskInput = null;
		private char promptChar = '_';
		private MaskMode maskDataMode = MaskMode.Raw, maskDisplayMode = MaskMode.Raw, maskClipMode = MaskMode.Raw;
		private ButtonDisplayStyle dropDownButtonDisplayStyle = ButtonDisplayStyle.Always;
		private ButtonDisplayStyle spinButtonDisplayStyle = ButtonDisplayStyle.Never;
		private UIElementBorderStyle borderStyle = UIElementBorderStyle.Default;
		private UIElementButtonStyle buttonStyle = UIElementButtonStyle.Default;
		private EmbeddableElementDisplayStyle displayStyle = EmbeddableElementDisplayStyle.Default;
		private ImageList imageList = null;
		private Color imageTransparentColor = Color.Transparent;
		private AppearanceHolder buttonAppearance = null;
		private AppearanceHolder dropDownAppearance = null;

		#endregion // Members

		public event EventHandler ValueChanged;

		#region Constructor

		public UltraDateTimeEditor()
		{
			// As with the other editors, only a missing licence file is tolerated.
			try
			{
				// The as-cast yields null when the validated licence is not an UltraLicense, and a
				// missing licence file also leaves license null.
				this.license = LicenseManager.Validate( typeof(UltraDateTimeEditor), this ) as UltraLicense;
			}
			catch ( FileNotFoundException )
			{
			}

			this.SetStyle( ControlStyles.Selectable, true );
			this.mainElement = new UltraDateTimeEditorUIElement( this );
		}

		#endregion // Constructor

		#region Editor and owner

		internal DateTimeEditor DateTimeEditor
		{
			get
			{
				// Both the editor and its owner are created on first use, so reading this property
				// builds the owner too.
				if ( this.dateTimeEditor == null )
					this.dateTimeEditor = new DateTimeEditor( this.Owner );
				return this.dateTimeEditor;
			}
		}

		EmbeddableEditorBase IProvidesEmbeddableEditor.Editor { get { return this.DateTimeEditor; } }

		internal DateTimeEditorOwner Owner
		{
			get
			{
				if ( this.owner == null )
					this.owner = new DateTimeEditorOwner( this );
				return this.owner;
			}
		}

		[Browsable(false)]
		public UltraDateTimeEditorUIElement UIElement { get { return this.mainElement; } }

		protected override ControlUIElementBase ControlUIElement { get { return this.mainElement; } }

		#endregion // Editor and owner

		#region Value

		/// <summary>The date (null or DBNull clear it when Nullable).</summary>
		[LocalizedCategory("LC_Data")]
		[Bindable(true)]
		public object Value
		{
			get { return this.value; }
			set
			{
				// DBNull is turned into null so that both clear the value and share the Nullable
				// check below.
				if ( value is DBNull )
					value = null;
				if ( value == null && !this.nullable )
					throw new ArgumentNullException( "value" );
				if ( value != null )
				{
					// Convert.ToDateTime reads strings in FormatProvider's culture. Input that is
					// no date throws from Convert before any state changes.
					DateTime date = Convert.ToDateTime( value, this.FormatProvider );
					// The bounds are inclusive. With MinDate at today, today is accepted and
					// yesterday throws.
					if ( date < this.minDate || date > this.maxDate )
						throw new ArgumentOutOfRangeException( "value", date, null );
					value = date;
				}
				// The comparison runs after conversion, so setting the same date again, or null
				// twice, changes nothing and raises no event.
				if ( object.Equals( this.value, value ) )
					return;

				this.value = value;
				// The picker is updated before ValueChanged, so handlers already see the new date
				// displayed.
				this.ShowValue();
				this.NotifyPropChange( PropertyID.Value );
				EventHandler handler = this.ValueChanged;
				if ( handler != null )
					handler( this, EventArgs.Empty );
			}
		}

		[Browsable(false)]
		public DateTime DateTime
		{
			// Null reads as DateTime.MinValue. The cast holds because the setter stores only
			// DateTime or null.
			get { return this.value == null ? DateTime.MinValue : (DateTime)this.value; }
			set { this.Value = value; }
		}

		/// <summary>
		/// The bound is stored as given, while the picker gets a clamped copy because
		/// DateTimePicker accepts only dates inside its own limits.
		/// </summary>
		public DateTime MinDate { get { return this.minDate; } set { this.minDate = value; if ( this.picker != null ) this.picker.MinDate = Clamp( value ); } }
		public DateTime MaxDate { get { return this.maxDate; } set { this.maxDate = value; if ( this.picker != null ) this.picker.MaxDate = Clamp( value ); } }

		#endregion // Value

		#region Properties

		public bool Nullable { get { return this.nullable; } set { this.nullable = value; } }
		public string NullText { get { return this.nullText; } set { this.nullText = value; } }
		/// <summary>
		/// The picker is enabled only when the control is enabled and not read-only.
		/// OnEnabledChanged applies the same rule.
		/// </summary>
		public bool ReadOnly { get { return this.readOnly; } set { this.readOnly = value; if ( this.picker != null ) this.picker.Enabled = this.Enabled && !value; } }
		public bool AlwaysInEditMode { get { return this.alwaysInEditMode; } set { this.alwaysInEditMode = value; } }
		public bool AutoSize { get { return this.autoSize; } set { this.autoSize = value; } }
		/// <summary>
		/// The new format reaches the picker at once when it exists. Otherwise it is applied when
		/// the picker is created.
		/// </summary>
		public string FormatString { get { return this.formatString; } set { this.formatString = value; this.ApplyFormat(); } }
		[Browsable(false)]
		public IFormatProvider FormatProvider { get { return this.formatProvider != null ? this.formatProvider : CultureInfo.CurrentCulture; } set { this.formatProvider = value; } }
		public string MaskInput { get { return this.maskInput; } set { this.maskInput = value; } }
		public char PromptChar { get { return this.promptChar; } set { this.promptChar = value; } }
		public MaskMode MaskDataMode { get { return this.maskDataMode; } set { this.maskDataMode = value; } }
		public MaskMode MaskDisplayMode { get { return this.maskDisplayMode; } set { this.maskDisplayMode = value; } }
		public MaskMode MaskClipMode { get { return this.maskClipMode; } set { this.maskClipMode = value; } }
		public ButtonDisplayStyle DropDownButtonDisplayStyle { get { return this.dropDownButtonDisplayStyle; } set { this.dropDownButtonDisplayStyle = value; } }
		public ButtonDisplayStyle SpinButtonDisplayStyle { get { return this.spinButtonDisplayStyle; } set { this.spinButtonDisplayStyle = value; } }
		public UIElementBorderStyle BorderStyle { get { return this.borderStyle; } set { this.borderStyle = value; } }
		/// <summary>
		/// The Default style resolves to Inset here.
		/// </summary>
		internal UIElementBorderStyle BorderStyleResolved { get { return this.borderStyle == UIElementBorderStyle.Default ? UIElementBorderStyle.Inset : this.borderStyle; } }
		public UIElementButtonStyle ButtonStyle { get { return this.buttonStyle; } set { this.buttonStyle = value; } }
		internal UIElementButtonStyle ButtonStyleResolved { get { return this.buttonStyle == UIElementButtonStyle.Default ? UIElementButtonStyle.WindowsXPCommandButton : this.buttonStyle; } }
		public EmbeddableElementDisplayStyle DisplayStyle { get { return this.displayStyle; } set { this.displayStyle = value; } }
		public ImageList ImageList { get { return this.imageList; } set { this.imageList = value; } }
		public Color ImageTransparentColor { get { return this.imageTransparentColor; } set { this.imageTransparentColor = value; } }
		internal bool IsDesignMode { get { return this.DesignMode; } }

		public AppearanceBase ButtonAppearance
		{
			get { if ( this.buttonAppearance == null ) this.buttonAppearance = new AppearanceHolder(); return this.buttonAppearance.Appearance; }
			// The getter is called only for its side effect of creating the holder, so the next
			// statement has a non-null buttonAppearance.
			set { this.ButtonAppearance.GetType(); this.buttonAppearance.Appearance = value; }
		}

		public AppearanceBase DropDownAppearance
		{
			get { if ( this.dropDownAppearance == null ) this.dropDownAppearance = new AppearanceHolder(); return this.dropDownAppearance.Appearance; }
			set { this.DropDownAppearance.GetType(); this.dropDownAppearance.Appearance = value; }
		}

		protected override Size DefaultSize { get { return new Size( 144, 21 ); } }

		#endregion // Properties

		#region Appearance

		public void ResolveAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			// Nothing is merged when the control has no appearance, so requestedProps comes back
			// unchanged for later resolvers.
			if ( this.HasAppearance )
				this.Appearance.MergeData( ref appearance, ref requestedProps );
		}

		public void ResolveButtonAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			if ( this.buttonAppearance != null && this.buttonAppearance.HasAppearance )
				this.buttonAppearance.Appearance.MergeData( ref appearance, ref requestedProps );
		}

		public void ResolveDropDownAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			if ( this.dropDownAppearance != null && this.dropDownAppearance.HasAppearance )
				this.dropDownAppearance.Appearance.MergeData( ref appearance, ref requestedProps );
		}

		#endregion // Appearance

		#region Hosted DateTimePicker

		internal bool InternalIsInputKey( Keys keyData )
		{
			return this.IsInputKey( keyData );
		}

		/// <summary>
		/// Dates outside the picker's range move to its nearest limit. For example,
		/// DateTime.MinValue becomes DateTimePicker.MinimumDateTime.
		/// </summary>
		private static DateTime Clamp( DateTime date )
		{
			if ( date < DateTimePicker.MinimumDateTime ) return DateTimePicker.MinimumDateTime;
			if ( date > DateTimePicker.MaximumDateTime ) return DateTimePicker.MaximumDateTime;
			return date;
		}

		protected override void OnCreateControl()
		{
			if ( this.picker == null )
			{
				this.picker = new DateTimePicker();
				this.picker.Dock = DockStyle.Fill;
				// When Nullable is set, an unchecked picker box stands for the null value.
				this.picker.ShowCheckBox = this.nullable;
				this.picker.MinDate = Clamp( this.minDate );
				this.picker.MaxDate = Clamp( this.maxDate );
				this.picker.ValueChanged += delegate
				{
					// An unchecked box maps to null and anything else to the picker's date. Going
					// through Value applies the range and Nullable checks and raises ValueChanged.
					if ( !this.syncing )
						this.Value = this.picker.ShowCheckBox && !this.picker.Checked ? null : (object)this.picker.Value;
				};
				// The picker's focus is passed on as the control's own GotFocus.
				this.picker.GotFocus += delegate { this.OnGotFocus( EventArgs.Empty ); };
				this.Controls.Add( this.picker );
				// Both calls return early without a picker, so they run only after the picker
				// exists to apply the stored format and value.
				this.ApplyFormat();
				this.ShowValue();
			}
			base.OnCreateControl();
		}

		private void ApplyFormat()
		{
			if ( this.picker == null )
				return;
			// A null or empty format string gives the Short format. Any other string becomes a
			// Custom format.
			if ( string.IsNullOrEmpty( this.formatString ) )
				this.picker.Format = DateTimePickerFormat.Short;
			else
			{
				this.picker.Format = DateTimePickerFormat.Custom;
				this.picker.CustomFormat = this.formatString;
			}
		}

		private void ShowValue()
		{
			if ( this.picker == null )
				return;
			this.syncing = true;
			try
			{
				// Null is shown by unchecking the box, and the picker keeps whatever date it had
				// before.
				if ( this.value == null )
					this.picker.Checked = false;
				else
				{
					// The date is clamped because MinDate and MaxDate may allow dates beyond the
					// picker's limits.
					this.picker.Value = Clamp( (DateTime)this.value );
					this.picker.Checked = true;
				}
			}
			finally
			{
				// The finally block resets syncing even if the picker throws, so later picker
				// changes are not ignored.
				this.syncing = false;
			}
		}

		protected override void OnEnabledChanged( EventArgs e )
		{
			base.OnEnabledChanged( e );
			if ( this.picker != null )
				this.picker.Enabled = this.Enabled && !this.readOnly;
		}

		#endregion // Hosted DateTimePicker

		/// <summary>
		/// This is null when the licence file was missing at construction.
		/// </summary>
		UltraLicense IUltraLicensedComponent.License { get { return this.license; } }
	}
}
