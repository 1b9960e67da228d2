/*
 * Blocks vertical resizing in the designer for an UltraComboEditor whose AutoSize is on, and keeps
 * the base selection rules otherwise.
 */
using System.Drawing.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;

#region	Infragistics AppStylist Support

using System.ComponentModel;

#endregion	//Infragistics AppStylist Support

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// Designer for the UltraComboEditor.
	/// </summary>
	public class UltraComboEditorDesigner : UltraControlDesigner
	{
		public override System.Windows.Forms.Design.SelectionRules SelectionRules
		{
			get
			{
				UltraComboEditor ce = this.Control as UltraComboEditor;

				// Masking out TopSizeable and BottomSizeable keeps whatever else the base allows,
				// such as side sizing. A control that is not an UltraComboEditor gets the base
				// rules unchanged.
				if ( ce != null && ce.AutoSize )
					return base.SelectionRules & (~System.Windows.Forms.Design.SelectionRules.TopSizeable) & (~System.Windows.Forms.Design.SelectionRules.BottomSizeable);
				else
					return base.SelectionRules;
			}
		}
	}
}
