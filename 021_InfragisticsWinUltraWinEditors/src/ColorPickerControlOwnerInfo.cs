using System;
using System.Drawing;
using System.Windows.Forms;

using Infragistics.Win;
using Infragistics.Shared;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// Control owner that supports Colors and works with UltraColorPicker.
	/// </summary>
	/// <seealso cref="EmbeddableEditorOwnerBase"/>
	/// <seealso cref="EmbeddableTextEditor"/>
	public class ColorPickerControlOwnerInfo : EditorWithTextDropDownControlOwnerBase
	{
		#region Private Variables

        /// <summary>
        /// The starting value is the system Control colour, and it stays that way until the setter
        /// runs during edit mode.
        /// </summary>
        private Color lastKnownGoodDisplayColor = SystemColors.Control;

		#endregion //Private Variables

		#region Constructor

		/// <summary>
		/// Initializes a new <see cref="ColorPickerControlOwnerInfo"/>
		/// </summary>
		/// <param name="control">Control that owns the editor element</param>
		public ColorPickerControlOwnerInfo( EditorWithTextDropDownControlBase control ) : base( control )
		{
		}

		#endregion //Constructor	

        #region Properties

        #region Private/Internal Properties

        #region LastKnownGoodDisplayColor

        /// <summary>
        /// The last known color that we could display.
        /// </summary>
        private Color LastKnownGoodDisplayColor
        {
            get { return this.lastKnownGoodDisplayColor; }
            set
            {
                // Writes are dropped unless the editor is in edit mode. A set made outside edit
                // mode leaves the previous colour in place.
                if (this.UltraColorPicker.ControlEditor.IsInEditMode)
                    this.lastKnownGoodDisplayColor = value;
            }
        }

        #endregion //LastKnownGoodDisplayColor

        #region UltraColorPicker

        private UltraColorPicker UltraColorPicker
        {
            // Null when the owning control is not an UltraColorPicker. Both the setter above and
            // GetValue dereference it without a check.
            get { return this.GetControl(this) as UltraColorPicker; }
        }

        #endregion //UltraColorPicker

        #endregion //Private/Internal Properties

        #endregion //Properties

        #region Overriden Methods

        #region GetDataType

		/// <summary>
		/// Gets the data type that this owner supports.
		/// </summary>
		/// <returns>Returns the type of data that this owner supports.</returns>
		/// <param name="ownerContext">The context this owner is passing in</param>
        public override Type GetDataType(object ownerContext)
        {
            // Color, so the editor treats the value as a colour rather than as the text the base
            // class reports.
            return typeof(Color);
        }

        #endregion GetDataType

        #region GetValue

        /// <summary>
        /// Returns the value of the EmbeddableUIElementBase.
        /// </summary>
        /// <param name="ownerContext">The context this owner is passing in</param>
        /// <returns>The value of the EmbeddableUIElementBase</returns>
        /// <remarks>
        /// <para class="body">Clients must implement this method in order to properly return the data being displayed by the EmbeddableUIElementBase.</para>
        /// </remarks>
        public override object GetValue(object ownerContext)
        {
            // Returns the picker's Color directly and does not go through the base class's
            // isInGetValue Text read.
            return this.UltraColorPicker.Color;
        }

        #endregion GetValue

        #endregion //Overriden Methods
	}
}
