/*
 * Shows one WinForms RadioButton per ValueList item and keeps the checked button in step with the
 * list's SelectedIndex. CheckedItem, Value and a click on a button all set CheckedIndex.
 * CheckedIndex stores the index, re-checks the buttons through ShowChecked and raises
 * ValueChanged. The buttons live in a FlowLayoutPanel made in OnCreateControl, and every later
 * ListChanged rebuilds them all. The syncing flag stops ShowChecked's own button updates from
 * looping back into CheckedIndex.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using Infragistics.Shared;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// A set of option buttons, one per value-list item; the checked item's data value is the Value.
	/// The buttons are plain RadioButtons in a hosted panel.
	/// </summary>
	[LicenseProvider(typeof(UltraLicenseProvider))]
	[UltraLicense("UltraOptionSet")]
	[DefaultProperty("Items")]
	[DefaultEvent("ValueChanged")]
	public class UltraOptionSet : UltraControlBase, IProvidesEmbeddableEditor, IUltraLicensedComponent
	{
		private UltraLicense license = null;
		private readonly ValueList valueList = new ValueList();
		private OptionSetEditor optionSetEditor = null;
		private UltraOptionSetControlOwnerInfo ownerInfo = null;
		private UltraOptionSetUIElement mainElement = null;
		private FlowLayoutPanel panel = null;
		private bool syncing = false;
		private bool useMnemonics = false;
		private UIElementBorderStyle borderStyle = UIElementBorderStyle.Default;
		private Color imageTransparentColor = Color.Transparent;
		private AppearanceHolder itemAppearance = null;

		public event EventHandler ValueChanged;

		public UltraOptionSet()
		{
			// As with the other editors, only a missing licence file is tolerated.
			try
			{
				// Only FileNotFoundException is swallowed, leaving license null; any other
				// validation failure propagates out of the constructor.
				this.license = LicenseManager.Validate( typeof(UltraOptionSet), this ) as UltraLicense;
			}
			catch ( FileNotFoundException )
			{
			}

			this.valueList.SelectedIndex = -1;
			// Any change to the items rebuilds the buttons; before OnCreateControl this does
			// nothing because BuildButtons returns while panel is null.
			this.valueList.ListChanged += delegate { this.BuildButtons(); };
			this.mainElement = new UltraOptionSetUIElement( this );
		}

		#region Editor and owner

		internal OptionSetEditor OptionSetEditor
		{
			get
			{
				// Created on first use around OwnerInfo, which is itself created lazily, so the
				// editor and the control share one owner object.
				if ( this.optionSetEditor == null )
					this.optionSetEditor = new OptionSetEditor( this.OwnerInfo );
				return this.optionSetEditor;
			}
		}

		internal EmbeddableEditorBase Editor { get { return this.OptionSetEditor; } }

		EmbeddableEditorBase IProvidesEmbeddableEditor.Editor { get { return this.OptionSetEditor; } }

		internal UltraOptionSetControlOwnerInfo OwnerInfo
		{
			get
			{
				if ( this.ownerInfo == null )
					this.ownerInfo = new UltraOptionSetControlOwnerInfo( this );
				return this.ownerInfo;
			}
		}

		protected override ControlUIElementBase ControlUIElement { get { return this.mainElement; } }

		#endregion // Editor and owner

		#region Properties

		internal ValueList ValueList { get { return this.valueList; } }

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public ValueListItemsCollection Items { get { return this.valueList.ValueListItems; } }

		/// <summary>Index of the checked item (-1 when none).</summary>
		[Browsable(false)]
		public int CheckedIndex
		{
			get { return this.valueList.SelectedIndex; }
			set
			{
				// Anything outside 0..Count-1 means none: with 3 items, 5 or -7 both become -1.
				if ( value < -1 || value >= this.Items.Count )
					value = -1;
				if ( value == this.valueList.SelectedIndex )
					return;
				// Stored before the buttons are updated and before handlers run, so a ValueChanged
				// handler already sees the new CheckedIndex and button states.
				this.valueList.SelectedIndex = value;
				this.ShowChecked();
				EventHandler handler = this.ValueChanged;
				if ( handler != null )
					handler( this, EventArgs.Empty );
			}
		}

		[Browsable(false)]
		public ValueListItem CheckedItem
		{
			get { return this.CheckedIndex < 0 ? null : this.Items[ this.CheckedIndex ]; }
			set { this.CheckedIndex = value == null ? -1 : this.Items.IndexOf( value ); }
		}

		/// <summary>The checked item's data value; setting it checks the item holding that value.</summary>
		[Bindable(true)]
		public object Value
		{
			get { return this.OwnerInfo.GetValue( this ); }
			// index starts at -1 and CheckedIndex receives whatever GetText leaves in it, so if
			// GetText does not change it no item ends checked.
			set { int index = -1; this.valueList.GetText( value, ref index ); this.CheckedIndex = index; }
		}

		public bool UseMnemonics { get { return this.useMnemonics; } set { this.useMnemonics = value; this.NotifyPropChange( PropertyID.UseMnemonics ); } }
		public UIElementBorderStyle BorderStyle { get { return this.borderStyle; } set { this.borderStyle = value; } }
		internal UIElementBorderStyle BorderStyleResolved { get { return this.borderStyle == UIElementBorderStyle.Default ? UIElementBorderStyle.None : this.borderStyle; } }
		public Color ImageTransparentColor { get { return this.imageTransparentColor; } set { this.imageTransparentColor = value; } }
		internal bool IsDesignMode { get { return this.DesignMode; } }

		public AppearanceBase ItemAppearance
		{
			get { if ( this.itemAppearance == null ) this.itemAppearance = new AppearanceHolder(); return this.itemAppearance.Appearance; }
			// Reading ItemAppearance first creates the holder when it is still null, so the
			// assignment after it cannot hit a null field.
			set { this.ItemAppearance.GetType(); this.itemAppearance.Appearance = value; }
		}

		#endregion // Properties

		#region Appearance

		public void ResolveAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			if ( this.HasAppearance )
				this.Appearance.MergeData( ref appearance, ref requestedProps );
		}

		public void ResolveItemAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			// The item appearance is merged before the control-level appearance, and only when it
			// has been created and holds data.
			if ( this.itemAppearance != null && this.itemAppearance.HasAppearance )
				this.itemAppearance.Appearance.MergeData( ref appearance, ref requestedProps );
			this.ResolveAppearance( ref appearance, ref requestedProps );
		}

		#endregion // Appearance

		#region Hosted option buttons

		protected override void OnCreateControl()
		{
			// The panel and its buttons are made once; later calls only reach the base method.
			if ( this.panel == null )
			{
				this.panel = new FlowLayoutPanel();
				this.panel.Dock = DockStyle.Fill;
				this.Controls.Add( this.panel );
				this.BuildButtons();
			}
			base.OnCreateControl();
		}

		private void BuildButtons()
		{
			if ( this.panel == null )
				return;
			// Every rebuild discards all buttons and makes new ones in item order, so a button's
			// position in panel.Controls equals its item index, which ShowChecked relies on.
			this.panel.Controls.Clear();
			for ( int i = 0; i < this.Items.Count; i++ )
			{
				RadioButton button = new RadioButton();
				button.AutoSize = true;
				button.UseMnemonic = this.useMnemonics;
				button.Text = this.Items[ i ].ToString();
				// A per-iteration copy: the for variable i is one variable shared by all the
				// lambdas, so capturing it would give every button the final value Items.Count.
				int index = i;
				// Ignores the changes made by ShowChecked and the uncheck a RadioButton gets when
				// a sibling is clicked; only the button that becomes checked sets CheckedIndex.
				button.CheckedChanged += delegate { if ( !this.syncing && button.Checked ) this.CheckedIndex = index; };
				this.panel.Controls.Add( button );
			}
			this.ShowChecked();
		}

		private void ShowChecked()
		{
			if ( this.panel == null )
				return;
			// Raised so the CheckedChanged handlers ignore these assignments; finally clears it
			// even if a cast or property set throws.
			this.syncing = true;
			try
			{
				for ( int i = 0; i < this.panel.Controls.Count; i++ )
					( (RadioButton)this.panel.Controls[ i ] ).Checked = i == this.CheckedIndex;
			}
			finally
			{
				this.syncing = false;
			}
		}

		#endregion // Hosted option buttons

		UltraLicense IUltraLicensedComponent.License { get { return this.license; } }
	}
}
