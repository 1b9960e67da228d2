/*
 * Hosts a real CheckBox inside the UltraCheckEditor and keeps the two in step. Each layout pass
 * copies the control's state onto the box, creating the box on the first pass. The box never
 * toggles itself. Its Click handler works out the next state and writes it to the control. The
 * syncing flag is shared between the copy step and that handler.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// Root UI element of the UltraCheckEditor. Laying it out shows the control's state in a hosted
	/// CheckBox; a click on the box sets the control's CheckState.
	/// </summary>
	public class UltraCheckControlUIElement : ControlUIElementBase
	{
		private CheckBox box = null;
		private bool syncing = false;

		public UltraCheckControlUIElement( UltraCheckEditor control ) : base( control, control ) { }

		private UltraCheckEditor CheckControl { get { return (UltraCheckEditor)this.Control; } }

		protected override void PositionChildElements()
		{
			UltraCheckEditor control = this.CheckControl;
			if ( this.box == null )
			{
				this.box = new CheckBox();
				this.box.Dock = DockStyle.Fill;
				// With AutoCheck off, a click never changes the box directly, so the control's
				// CheckState stays the only source of the state shown.
				this.box.AutoCheck = false;
				this.box.Click += delegate
				{
					if ( this.syncing )
						return;
					// Unchecked goes to Checked. Checked goes to Indeterminate only when
					// ThreeState is set, and otherwise to Unchecked. Indeterminate goes to
					// Unchecked.
					CheckState next = control.CheckState == CheckState.Unchecked ? CheckState.Checked
						: ( control.CheckState == CheckState.Checked && control.ThreeState ? CheckState.Indeterminate : CheckState.Unchecked );
					control.CheckState = next;
				};
				control.Controls.Add( this.box );
			}

			// The Click handler ignores anything raised while this flag is true, so the property
			// copy below cannot feed back into the control.
			this.syncing = true;
			try
			{
				this.box.ThreeState = control.ThreeState;
				this.box.CheckState = control.CheckState;
				this.box.Text = control.Text;
				this.box.CheckAlign = control.CheckAlign;
				this.box.Enabled = control.Enabled;
			}
			finally
			{
				this.syncing = false;
			}
		}

		public override void DirtyChildElements( bool invalidate )
		{
			base.DirtyChildElements( invalidate );
			// Refreshes the children at once so the box picks up the changed state. Before the
			// first layout there is no box, so this is skipped.
			if ( this.box != null )
				this.VerifyChildElements();
		}

		public override void Dispose()
		{
			if ( this.box != null )
				this.box.Dispose();
			base.Dispose();
		}
	}
}
