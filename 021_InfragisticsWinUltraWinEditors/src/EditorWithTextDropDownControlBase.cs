using System;
using System.ComponentModel;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// Base class of the text controls with a drop-down button (the colour picker): the drop-down
	/// style, the button's look and the value kept by the derived control.
	/// </summary>
	public abstract class EditorWithTextDropDownControlBase : TextEditorControlBase
	{
		internal new const int defaultDropDownBasedControlWidth = 100;
		internal new const int defaultDropDownBasedControlHeight = 21;

		private DropDownStyle dropDownStyle = DropDownStyle.Default;
		private UIElementButtonStyle buttonStyle = UIElementButtonStyle.Default;
		private AppearanceHolder buttonAppearance = null;

		public virtual event EventHandler SelectionChangeCommitted;
		public virtual event EventHandler SelectionChanged;

		[LocalizedCategory("LC_Behavior")]
		public virtual DropDownStyle DropDownStyle
		{
			get { return this.dropDownStyle; }
			set { if ( this.dropDownStyle != value ) { this.dropDownStyle = value; this.NotifyPropChange( PropertyID.DropDownStyle ); } }
		}

		[LocalizedCategory("LC_Appearance")]
		public UIElementButtonStyle ButtonStyle
		{
			get { return this.buttonStyle; }
			set { if ( this.buttonStyle != value ) { this.buttonStyle = value; this.NotifyPropChange( PropertyID.ButtonStyle ); } }
		}

		internal UIElementButtonStyle ButtonStyleResolved
		{
			get { return this.buttonStyle == UIElementButtonStyle.Default ? UIElementButtonStyle.WindowsXPCommandButton : this.buttonStyle; }
		}

		[LocalizedCategory("LC_Appearance")]
		public AppearanceBase ButtonAppearance
		{
			get
			{
				if ( this.buttonAppearance == null )
				{
					this.buttonAppearance = new AppearanceHolder();
					this.buttonAppearance.SubObjectPropChanged += this.SubObjectPropChangeHandler;
				}
				return this.buttonAppearance.Appearance;
			}
			set { this.ButtonAppearance.GetType(); this.buttonAppearance.Appearance = value; }
		}

		public void ResolveButtonAppearance( ref AppearanceData appearance, ref AppearancePropFlags requestedProps )
		{
			if ( this.buttonAppearance != null && this.buttonAppearance.HasAppearance )
				this.buttonAppearance.Appearance.MergeData( ref appearance, ref requestedProps );
		}

		/// <summary>Stores a value of the derived control's type; false when the value has another type.</summary>
		internal virtual bool InternalSetValue( object newVal )
		{
			return false;
		}

		/// <summary>Reads the derived control's value; false when it keeps none.</summary>
		internal virtual bool InternalGetValue( out object val )
		{
			val = null;
			return false;
		}
	}
}
