using System.Drawing;
using System.Drawing.Design;
using System.ComponentModel.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Drawing.Drawing2D;

using Infragistics.Shared;

namespace Infragistics.Win.UltraWinEditors
{
	#region UltraColorPickerDesigner
	
	/// <summary>
	/// A control designer class for the UltraColorPicker control.
	/// </summary>
	public class UltraColorPickerDesigner : UltraControlDesigner
	{
		#region SelectionRules

		/// <summary>
		/// Indicates if the control being designed can be sized.
		/// </summary>
        public override System.Windows.Forms.Design.SelectionRules SelectionRules 
        {
			get 
			{
				UltraColorPicker picker = this.Control as UltraColorPicker;
				
				// An autosized picker sets its own height, so the designer offers no top or bottom
				// resize handles. Width can still be changed.
				if (null != picker && picker.AutoSize)
					return base.SelectionRules & ~(System.Windows.Forms.Design.SelectionRules.TopSizeable | System.Windows.Forms.Design.SelectionRules.BottomSizeable);

                // Without AutoSize, the base rules apply unchanged.
                return base.SelectionRules;
			}
        }

		#endregion //SelectionRules	

        #region OnSetComponentDefaults

        /// <summary>
        /// Sets the component default size and/or properties. 
        /// </summary>
        public override void OnSetComponentDefaults()
        {
            // The base defaults are applied first, then the color is set so it is not overwritten.
            base.OnSetComponentDefaults();

			// Initialize the default color so the picker is more useful in
			// the designers of other controls and does not paint with a null color.
			UltraColorPicker picker = this.Control as UltraColorPicker;

			// Assigning DefaultColor stops a newly dropped picker from painting with a null color.
			if (null != picker)
				picker.Color = picker.DefaultColor;
        }

        #endregion // OnSetComponentDefaults
	}

	#endregion UltraColorPickerDesigner
}
