#region Using directives

using System;
using System.Drawing;
using System.Windows.Forms;

#endregion

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// 	Implementation of EmbeddableEditorOwnerBase for the UltraOptionSet
	/// </summary>
	public class UltraOptionSetControlOwnerInfo : EmbeddableEditorOwnerBase
	{
		#region Private Members

		private UltraOptionSet ultraOptionSet = null;

		#endregion Private Members

		#region Constructor

		/// <summary>
		/// 	This is a constructor. It takes an UltraOptionSet instance as a parameter.
		/// </summary>
		/// <param name = "optionSet"></param>
		public UltraOptionSetControlOwnerInfo( UltraOptionSet optionSet )
		{
			this.ultraOptionSet = optionSet;
		}

		#endregion Constructor

		#region implemented abstract methods

        /// <summary>
        /// 	Called to determine if working in Designmode 
        /// </summary>
        /// <returns>
        /// 	Returns whether in DesignMode or not
        /// </returns>
        public override bool DesignMode
        {
            get
            {
                return this.UltraOptionSet.IsDesignMode;
            }
        }
        
        /// <summary>
		/// 	Called to get the value list to use in this instance.
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <returns>
		/// 	IValueList
		/// </returns>
		public override IValueList GetValueList( object ownerContext )
		{
			return this.UltraOptionSet.ValueList;
		}


		/// <summary>
		/// 	Called to get the associated control to use when evaluating 
		/// 	property references
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <returns>
		/// 	Control
		/// </returns>
		public override Control GetControl( object ownerContext )
		{
			return this.UltraOptionSet;
		}

		/// <summary>
		/// 	Called to get the data type for which to provide 
		/// 	format and editor information. 
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <returns>
		/// 	Type
		/// </returns>
		public override Type GetDataType( object ownerContext )
		{
			// Values are untyped here, since each item's DataValue can be of any type.
			return typeof(object);
		}


		/// <summary>
		/// 	Called to obtain the format string and format provider to use with the editor.
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <param name = "format"></param>
		/// <param name = "provider"></param>
		public override void GetFormatInfo( object ownerContext, out string format
			, out IFormatProvider provider )
		{
			format = null;
			provider = null;
		}

		/// <summary>
		/// 	Called to retrieve the value for the editor. When not in edit mode this is
		/// 	the data value of the selected item.
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <returns>
		/// 	Object
		/// </returns>
		public override object GetValue( object ownerContext )
		{
			// Outside edit mode the value comes from the value list's selected item; once editing,
			// the editor's own value is reported, since it may hold a choice not yet written back.
			if ( !this.UltraOptionSet.OptionSetEditor.IsInEditMode )
			{
				int selectedItem	= this.UltraOptionSet.ValueList.SelectedIndex;

				// SelectedIndex is -1 when nothing is selected, so there is no item to read and
				// the owner reports null.
				if (selectedItem == -1)
					return null;

				return this.UltraOptionSet.ValueList.ValueListItems[selectedItem].DataValue;
			}

			return ((EmbeddableEditorBase)this.UltraOptionSet.OptionSetEditor).Value;
		}

		/// <summary>
		/// 	Called to get whether the control is enabled or not.
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <returns>
		/// 	True if the control is enabled; otherwise, false.
		/// </returns>
		public override bool IsEnabled( object ownerContext )
		{
			return this.UltraOptionSet.Enabled;
		}

		/// <summary>
		/// 	Called when the editor or a child element requests an appearance for an embeddable element. 
		/// 	The ownerappearance, or the control appearance should be resolved (which should override the owner appearance) and 
		/// 	passed back in the ref parameter.
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <param name = "appearance"></param>
		/// <param name = "requestedProps"></param>
		/// <param name = "area"></param>
		/// <param name = "hotTracking"></param>
		/// <param name = "customArea"></param>
		/// <returns>
		/// 	True if the method obtained the requested appearance, false if the call should be propagated to the next level.
		/// </returns>
		public override bool ResolveAppearance( object ownerContext, ref
			AppearanceData appearance, ref AppearancePropFlags requestedProps
			, Infragistics.Win.EmbeddableEditorArea area, bool hotTracking
			, string customArea )
		{
			// Only the Value area with the "ItemAppearance" custom area gets item appearance;
			// every other request falls back to the control appearance.
			if ( area == Infragistics.Win.EmbeddableEditorArea.Value && 
				customArea == "ItemAppearance" )
				this.UltraOptionSet.ResolveItemAppearance( ref appearance, ref requestedProps );
			else
				this.UltraOptionSet.ResolveAppearance( ref appearance, ref requestedProps );

			// Always true, so the request is never passed on to a further level once the control
			// has resolved it.
			return true;
		}



		/// <summary>
		/// 	Called when the element needs to decide whether or not to draw it's border/focus indicator  
		/// 	when it has been selected. Note the actual drawing of the border/focus indictor is left to the individual element.
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <returns>
		/// 	True if the element should draw a border/focus indicator as defined by the element, False otherwise.
		/// </returns>
		public override bool ShouldDrawFocus( object ownerContext )
		{
			return this.GetControl( ownerContext ).Focused;
		}

		/// <summary>
		/// 	Returns whether the control's display text can be null - always true
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <returns>
		/// 	True
		/// </returns>
		public override bool IsNullable( object ownerContext )
		{
			return true;
		}

		/// <summary>
		/// 	Called to determine whether hotkey prefixes should be 
		/// 	displayed.
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <returns>
		/// 	True if hotkey prefixes should be displayed; otherwise, 
		/// 	false.
		/// </returns>
		public override bool ShowHotkeyPrefix( object ownerContext )
		{
			return this.UltraOptionSet.UseMnemonics;
		}

		/// <summary>
		/// 	Called to retrieve any context information for the editor.
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <returns>
		/// 	Object - the selected item
		/// </returns>
		public override object GetEditorContext( object ownerContext )
		{
			// The context is the selected index, an int, which SetEditorContext restores when it
			// gets one.
			return this.UltraOptionSet.ValueList.SelectedIndex;
		}

		/// <summary>
		/// 	Called to set context information for the editor.
		/// </summary>
		/// <param name = "ownerContext"></param>
		/// <param name = "editorContext"></param>
		public override void SetEditorContext( object ownerContext, object editorContext )
		{
			// This would be the index of the selected item in our value list, 
			// so we set it as the selected index.
			// 
			if ( editorContext is Int32 )
				this.UltraOptionSet.ValueList.SelectedIndex = (int)editorContext;

		}


        private UltraOptionSet UltraOptionSet
        {
            get
            {
                return this.ultraOptionSet;
            }
        }

        public override EmbeddableEditorBase GetEditor( object ownerContext )
        {
            return this.UltraOptionSet.Editor;
        }

        public override Color GetImageTransparentColor( object ownerContext )
        {
            return this.UltraOptionSet.ImageTransparentColor;
        }

		#endregion // implemented abstract methods
	}
}
