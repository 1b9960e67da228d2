using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Drawing.Design;
using Infragistics.Win;
namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// ControlDesigner for the UltraDateTimeEditor control.
	/// </summary>
	public class UltraDateTimeEditorDesigner : UltraControlDesigner
	{
		/// <summary>
		/// Specifies selection handle behavior for a designed component.
		/// </summary>
		public override System.Windows.Forms.Design.SelectionRules SelectionRules
		{
			get
			{
				// When the control is not an UltraDateTimeEditor, the base rules apply unchanged.
				UltraDateTimeEditor dtEditor = Control as UltraDateTimeEditor;
				// if we're auto sizing don't allow top and bottom changes
				if (dtEditor != null && dtEditor.AutoSize)
					return (base.SelectionRules & ~(System.Windows.Forms.Design.SelectionRules.TopSizeable | System.Windows.Forms.Design.SelectionRules.BottomSizeable));

				return base.SelectionRules;
			}
		}
	}
}
