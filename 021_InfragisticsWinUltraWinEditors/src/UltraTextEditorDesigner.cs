/*
 * Stops height resizing of an UltraTextEditor in the designer when it auto-sizes as a single line,
 * leaving width drag handles; otherwise the base selection rules apply.
 */
#region Using directives

using System.Windows.Forms;

#endregion

namespace Infragistics.Win.UltraWinEditors
{
	public class UltraTextEditorDesigner : UltraControlDesigner
	{
		public override System.Windows.Forms.Design.SelectionRules SelectionRules 
		{
			get
			{
				UltraTextEditor uln = this.Control as UltraTextEditor;
				// A control that is not an UltraTextEditor keeps the base rules unchanged.
				if (uln != null)
				{
					if (uln.AutoSize && !uln.Multiline)
					{
						return base.SelectionRules & 
							~ System.Windows.Forms.Design.SelectionRules.TopSizeable
							& ~ System.Windows.Forms.Design.SelectionRules.BottomSizeable;
					}
				}
				return base.SelectionRules;
			}
		}

	}
}
