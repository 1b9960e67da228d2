using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;
using Infragistics.Win;
using Infragistics.Win.UltraWinMaskedEdit;
using Infragistics.Shared;
using System.Drawing.Printing;

namespace Infragistics.Win.UltraWinEditors
{
    /// <summary>
    /// Control for viewing and editing font names.
    /// </summary>
	[LicenseProvider(typeof(UltraLicenseProvider))]
	[ToolboxBitmap(typeof(UltraFontNameEditor))]
    [Designer(typeof(UltraComboEditorDesigner), typeof(System.ComponentModel.Design.IDesigner))]
	[UltraLicense("UltraFontNameEditor")]
	[DefaultProperty("Text")]
	[DefaultEvent("ValueChanged")]
    public class UltraFontNameEditor : UltraComboEditor, IProvidesEmbeddableEditor, IUltraLicensedComponent
    {
		#region Private Members

        // license manager
        private UltraLicense					license = null;

		/// <summary>
		/// These defaults are shared by the field initialisers, the Reset methods and the
		/// ShouldSerialize methods, so all three must stay in agreement.
		/// </summary>
		private const bool	defaultShowFontTypeIndicator = true;
		private const bool	defaultShowFontNamesInFont = true;

		// Private member var
		//
		private bool showFontTypeIndicator = defaultShowFontTypeIndicator;

		// Specifies whether to display the font names in the items in 
		// their actual font or in the editor's font.
		//
		private bool showFontNamesInFont = defaultShowFontNamesInFont;

		#endregion // Private Members

		#region Constructor

        /// <summary>
        /// Initializes a new <b>UltraFontNameEditor</b>.
        /// </summary>
        public UltraFontNameEditor( ) : base( )
        {
            // A missing license file leaves license as null instead of failing construction. Other
            // validation exceptions still propagate.
            try
            {
                license = LicenseManager.Validate(typeof(UltraFontNameEditor), this) as UltraLicense;
            }
            catch ( System.IO.FileNotFoundException )
            {
                // If we cannot find the license info, eat the exception. We don't want to fail, we want to 
                // show the license splash screen instead.
            }
		}

		#endregion // Constructor
        
        #region Infrastructure

		#region FontNameEditor

		// Returns copy by casting.
		// 
		internal FontNameEditor FontNameEditorCopy { get { return ProvidedEditor as FontNameEditor; } }

        /// <summary>
        /// Returns the FontNameEditor instance the control is based upon.
        /// </summary>
        protected internal virtual FontNameEditor FontNameEditor
        {
            // Returns null if EditorWithCombo is not a FontNameEditor, so members below that
            // dereference it assume it always is one.
            get { return EditorWithCombo as FontNameEditor; }
        }

		#endregion // FontNameEditor

		#region ProvidedEditor

        EmbeddableEditorBase IProvidesEmbeddableEditor.Editor
        {
            get
            {
                IProvidesEmbeddableEditor provider = (IProvidesEmbeddableEditor)this;
                // The copy, not the control's own editor, is what gets handed out to callers
                // asking for an embeddable editor.
                return provider != null ? FontNameEditorCopy : null;
            }
        }

        #endregion // ProvidedEditor

		#region ValueList

        /// <summary>
		/// Returns the reference to the editor's value list. Overriden from the base class.
        /// </summary>
		protected internal override ValueList ValueList
		{
			get
			{
                // Items and searches work on the font editor's own list, not on a list supplied by
                // the user.
                return this.FontNameEditor.InternalValueList;
			}
		}

		#endregion // ValueList

		#region Items

		// Overrode the Items property as a desinger serialization visibile content. Since the 
		// UltraFontNameEditor has value list items persisted in the resx file, there's no need
		// to persist the value list items in the code.
		//

		/// <summary>
		/// The ValueListItems in this control's ValueList. This is a 
		/// convenience property equivalent to this.ValueList.ValueListItems.
		/// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [Browsable(false)]
		public override ValueListItemsCollection Items
		{
			get
			{
				// Marked Content and hidden from the browser. ShouldSerializeItems returns false,
				// so the font items are never written to generated code.
				return base.Items;
			}
		}
		#endregion // Items

		#endregion // Infrastructure

		#region Properties

		#region ShowFontTypeIndicator

        /// <summary>
        /// Indicates whether to show the true type font indicator to the right of the font icon.
        /// </summary>
		[LocalizedDescription("LD_UltraFontNameEditor_P_ShowFontTypeIndicator")]
		[LocalizedCategory("LC_Appearance")]
        public bool ShowFontTypeIndicator
        {
			get { return showFontTypeIndicator; }
			set
			{
				// Setting the same value does nothing, so no property-change notification is
				// raised.
				if ( value != showFontTypeIndicator )
				{
					showFontTypeIndicator = value;

					// Both editor instances are updated, so the control's editor and the provided
					// copy stay in step.
					FontNameEditor.ShowFontTypeIndicator = showFontTypeIndicator;
					FontNameEditorCopy.ShowFontTypeIndicator = showFontTypeIndicator;

					NotifyPropChange( (Enum)PropertyID.ShowFontTypeIndicator );
				}
			}
        }

		#endregion // ShowFontTypeIndicator

		#region ShowFontNamesInFont

		// Lets users specify whether to display the font names in the 
		// items in their actual font or to display it in the editor's font.
		//

        /// <summary>
        /// Indicates whether to show the font names in the items of the drop down list in their actual font.
        /// </summary>
        /// <remarks>
        /// Default: True. By default the font names in the drop down list are displayed in their 
        /// respective fonts. On the other hand setting this property to false will display the 
        /// font names in the text editor's set font.
        /// </remarks>
		[LocalizedDescription("LD_UltraFontNameEditor_P_ShowFontNamesInFont")]
		[LocalizedCategory("LC_Appearance")]
        public bool ShowFontNamesInFont
		{
			get 
			{
				return showFontNamesInFont;
			}

			set
			{
				if ( showFontNamesInFont != value )
				{
					showFontNamesInFont = value;

					// The editor and its copy are kept in step, just as in ShowFontTypeIndicator.
					FontNameEditor.ShowFontNamesInFont = showFontNamesInFont;
					FontNameEditorCopy.ShowFontNamesInFont = showFontNamesInFont;

					NotifyPropChange( (Enum)PropertyID.ShowFontNamesInFont );
				}
			}
		}
		#endregion // ShowFontNamesInFont

		#endregion // Properties

		#region Protected

		/// <summary>
		/// Called to select all text when focus enters the editor.
		/// </summary>
		protected override void OnEnter( EventArgs e )
		{
			base.OnEnter( e );

			// Call SelectAll only when the control gets focus attached to it. We don't
			// always want to call SelectAll when either of the embeddable editors.
			//
			if ( this.AlwaysInEditMode )
				this.EditorWithCombo.TextBox.SelectAll( );
		}

		#region DefaultDropDownListWidth

		/// <summary>
		/// Returns the default value of the DropDownListWidth.
		/// </summary>
		protected internal override int DefaultDropDownListWidth
		{
			// -1 is the default drop-down width value.
			get { return -1; }
		}

		#endregion // DefaultDropDownListWidth

		#region DefaultHasMRUList

		/// <summary>
		/// Returns the default value of the HasMRUList.
		/// </summary>
		protected internal override bool DefaultHasMRUList 
		{
			// The recent-items list is on by default, holding up to 10 names in a drop-down that
			// shows 12 rows.
			get { return true; }
		}
		
		#endregion // DefaultHasMRUList

		#region DefaultMaxMRUItems

		/// <summary>
		/// Returns the default value of the MaxMRUItems.
		/// </summary>
		protected internal override int DefaultMaxMRUItems
		{
			get { return 10; }
		}

		#endregion // DefaultMaxMRUItems

		#region DefaultMaxDropDownItems

		/// <summary>
		/// Returns the default value of the MaxDropDownItems.
		/// </summary>
		protected internal override int DefaultMaxDropDownItems
		{
			get { return 12; }
		}

		#endregion // DefaultMaxDropDownItems

		#endregion // Protected

		#region Methods

		#region ResetMethods

		/// <summary>
		/// Resets the ShowFontTypeIndicator to default value
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public void ResetShowFontTypeIndicator()
		{
			// Resets the field only; the editors are not updated and no change notification is
			// raised.
			showFontTypeIndicator = defaultShowFontTypeIndicator;
		}

		/// <summary>
		/// Resets the ShowFontNamesInFont to its default value
		/// </summary>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public void ResetShowFontNamesInFont()
		{
			showFontNamesInFont = defaultShowFontNamesInFont;
		}

		#region ResetItems

		/// <summary>
		/// Resets the Items collection by re-initializing the list
		/// </summary>
		[EditorBrowsable( EditorBrowsableState.Never )]
		public override void ResetItems()
		{
            // Uses ControlEditor; if that is not a FontNameEditor, nothing happens.
            FontNameEditor fontNameEditor = ControlEditor as FontNameEditor;
            if ( null != fontNameEditor )
                fontNameEditor.RefreshList();
		}
		#endregion // ResetItems

		#endregion // ResetMethods

		#region ShouldSerialize

		/// <summary>
		/// Returns true if this property should be persisted in code gen
		/// </summary>
		protected bool ShouldSerializeShowFontTypeIndicator()
		{			
			// Only a non-default value is written to generated code.
			return showFontTypeIndicator != defaultShowFontTypeIndicator;
		}

		/// <summary>
		/// Returns true if this property should be persisted in code gen
		/// </summary>
		protected bool ShouldSerializeShowFontNamesInFont()
		{
			return showFontNamesInFont != defaultShowFontNamesInFont;
		}
		
		/// <summary>
		/// This is called by the ppg Items property and by code gen to determine if
		/// anything needs to be serialized.
		/// </summary>
		/// <returns>True if anything needs to be serialized, otherwise false</returns>
		protected override bool ShouldSerializeItems()
		{
			// Always false, because the list is rebuilt from the installed fonts rather than
			// stored in code.
			return false;
		}		
        #endregion // ShouldSerialize

        #endregion // Methods

		#region IsSymbolFont

		// Methods that allow determining whether a font is a symbol font.
		//

		/// <summary>
		/// Returns if the specified font name is a symbol font.
		/// </summary>
		/// <param name="fontName">Name of the font to test.</param>
		/// <returns>Returns true if the specified font is a symbol font.</returns>
		public bool IsSymbolFont( string fontName )
		{
			return FontNameEditor.IsSymbolFont( fontName );
		}

		/// <summary>
		/// Returns if the specified font is a symbol font.
		/// </summary>
		/// <param name="font">Font object to test to see if it's a symbol font.</param>
		/// <returns>Returns true if the specified font is a symbol font.</returns>
		public bool IsSymbolFont( Font font )
		{
			// A null font is treated as not a symbol font instead of throwing.
			if ( null == font )
				return false;

			return this.FontNameEditor.IsSymbolFont( font.Name );
		}

		#endregion // IsSymbolFont

		#region ---------- combo box items ------------
		/// <summary>
		/// Refreshes the value list items by re-enumerating and re-caching the installed fonts.
		/// </summary>
		public void RefreshList( )
		{
			FontNameEditor.RefreshList( );
		}

		/// <summary>
		/// Searches for an item that starts with the specified string.
		/// </summary>		
		/// <param name="s">The string to search for. The search is not case sensitive</param>
		/// <returns>
		/// The zero-based index of the first item found; returns -1 if no match 
		/// is found.
		/// </returns>
		public override int FindString( string s )
		{
			// An empty list is filled on demand so that a search before the first drop-down can
			// still find fonts.
			if ( FontNameEditor.InternalValueList.ValueListItems.Count == 0 )
				RefreshList( );

			int dataIdx = -1;
			// GetValue writes the matched index into dataIdx and leaves -1 when nothing matches.
			this.EditorWithCombo.ValueList.GetValue( s, ref dataIdx );

			return dataIdx;
		}

		/// <summary>
		/// Finds the first value list item after the specified index that starts with the specified string.
		/// </summary>		
		/// <param name="s">The string to search for. The search is not case sensitive</param>
		/// <param name="startIndex">The zero-based index of the item before the first item to be searched. Set to -1 to search from the beginning of the control.</param>
		/// <returns>
		/// The zero-based index of the first item found; returns -1 if no match 
		/// is found.
		/// </returns>
		public override int FindString( string s, int startIndex )
		{
			if ( FontNameEditor.InternalValueList.ValueListItems.Count == 0 )
				RefreshList( );

			// The search continues after startIndex; -1 starts it from the first item.
			int dataIdx = startIndex;
			this.EditorWithCombo.ValueList.GetValue( s, ref dataIdx );

			return dataIdx;
		}

		/// <summary>
		/// Finds the first item in the list that starts with the specified string.
		/// </summary>		
		/// <param name="s">The string to search for. The search is not case sensitive.</param>
		/// <returns>The zero-based index of the first item found; returns -1 if no match is found.</returns>
		/// <remarks>
		/// <p class="body">The specified string must match the entire contents of the value list item in order for it
		/// to be found. For example, if the value list contains an item that displays value as "apple", a search for 
		/// "app" returns no match. However, a search for "apple" does return the "apple" item.</p>
		/// <p class="body">Unlike FindString, FindStringExact doesn't find the first item that matches the whole contents i.e.
		/// if the list box has items "The color red", "The color blue", and "The color green", 
		/// a search for "The color" returns no match. However, a search for "The color red" does 
		/// return the "The color red" item.</p>
		/// </remarks>
		public override int FindStringExact( string s )
		{
			if ( FontNameEditor.InternalValueList.ValueListItems.Count == 0 )
				RefreshList( );

			int dataIdx = -1;
			object dataValue = null;
			dataValue = this.EditorWithCombo.ValueList.GetValue( s, ref dataIdx );

			// A null value or an index of -1 both mean no match was found.
			if ( null == dataValue || dataIdx == -1 )
				return -1;

			// Check if the display text of the item in the combobox matches the searched text.
			if ( 0 == string.Compare( s, FontNameEditor.InternalValueList.ValueListItems[ dataIdx ].DisplayText, true ) )
				return dataIdx;

			return -1;
		}

		/// <summary>
		/// Finds the first item after the specified index that matches the specified string.
		/// </summary>		
		/// <param name="s">The string to search for. The search is not case sensitive.</param>
		/// <param name="startIndex">The zero-based index of the item before the first item to be searched. Set to -1 to search from the beginning of the control.</param>
		/// <returns>The zero-based index of the first item found; returns -1 if no match is found.</returns>
		/// <remarks>
		/// <p class="body">The specified string must match the entire contents of the value list item in order for it
		/// to be found. For example, if the value list contains an item that displays value as "apple", a search for 
		/// "app" returns no match. However, a search for "apple" does return the "apple" item.</p>
		/// <p class="body">Unlike FindString, FindStringExact doesn't find the first item that matches the whole contents i.e.
		/// if the list box has items "The color red", "The color blue", and "The color green", 
		/// a search for "The color" returns no match. However, a search for "The color red" does 
		/// return the "The color red" item.</p>
		/// </remarks>
		public override int FindStringExact( string s, int startIndex )
		{
			if ( FontNameEditor.InternalValueList.ValueListItems.Count == 0 )
				RefreshList( );

			int dataIdx = startIndex;
			object dataValue = null;
			dataValue = this.EditorWithCombo.ValueList.GetValue( s, ref dataIdx );
			
			if ( null == dataValue || dataIdx == -1 )
				return -1;
			
			// Check if the display text of the item in the combobox matches the searched text.
			if ( 0 == string.Compare( s, FontNameEditor.InternalValueList.ValueListItems[ dataIdx ].DisplayText, true ) )
				return dataIdx;

			return -1;
		}
		
		#endregion // ---------- combo box items ------------

		#region OnSubObjectPropChanged

		/// <summary>
		/// Raised when a sub object of a particular object has been modified.
		/// </summary>
		/// <param name="propChangeInfo">Indicates the object that was modified and the chain of objects that it propagated through</param>
		/// <remarks>
		/// When the display style of the value list changes, the font list is refreshed.
		/// </remarks>
		protected override void OnSubObjectPropChanged( PropChangeInfo propChangeInfo )
		{
			// Changing the value list's DisplayStyle changes how items are built, so the font list
			// is rebuilt before the base class handles the change.
			if ( propChangeInfo.Source is ValueList && 
				null != propChangeInfo.Trigger &&
				(AppearancePropIds)propChangeInfo.Trigger.PropId == AppearancePropIds.DisplayStyle )
			{	
				this.FontNameEditor.RefreshList( );
			}

			base.OnSubObjectPropChanged( propChangeInfo );
		}

		#endregion // OnSubObjectPropChanged

		#region SynchronizeEditorProperties

		// Synchronizes ShowFontTypeIndicator and ShowFontNamesInFont of the FontNameEditor.
		//
		/// <summary>
		/// Called to synchronize the users specified editor properties against the
		/// editor instance copy properties.
		/// </summary>
		protected internal override void SynchronizeEditorProperties( )
		{
            // Copies from the control's editor to the copy; both casts are assumed to succeed,
            // since the results are dereferenced without a check.
            FontNameEditor fne = EditorWithCombo as FontNameEditor;
            FontNameEditor fneCopy = EditorWithComboCopy as FontNameEditor;

            fneCopy.ShowFontNamesInFont = fne.ShowFontNamesInFont;
            fneCopy.ShowFontTypeIndicator = fne.ShowFontTypeIndicator;

			// The base class runs after the font settings are copied, so the copy is complete when
			// the base synchronization uses it.
			base.SynchronizeEditorProperties( );
		}

		#endregion // SynchronizeEditorProperties

		#region -------------- Editor Creation -------------

		/// <summary>
		/// Returns a newly created <see cref="FontNameEditor"/>.
		/// </summary>
		protected override EditorWithText CreateEditorWithText( )
		{
			// Both factory overloads create a FontNameEditor, which the casts in this class depend
			// on.
			return new FontNameEditor( );
		}
		
		/// <summary>
		/// Returns a newly created <see cref="FontNameEditor"/> for the specified owner.
		/// </summary>
        /// <param name="owner">EmbeddableEditorOwnerBase object.</param>
	    protected override EditorWithText CreateEditorWithText( EmbeddableEditorOwnerBase owner )
        {
            return new FontNameEditor( owner );
        }

		#endregion -------------- Editor Creation -------------

        #region IUltraLicensedComponent
        
        UltraLicense IUltraLicensedComponent.License
        {
            // Null when license validation threw FileNotFoundException in the constructor.
            get { return this.license; }
        }
        
        #endregion // IUltraLicensedComponent
    }

    /// <summary>
    /// Lists the product suites that also license this control. GetLicensedWithProducts returns the
    /// same shared array on every call.
    /// </summary>
    [AttributeUsage(AttributeTargets.Class)]
    internal sealed class UltraLicenseAttribute : UltraLicenseBaseAttribute
    {
        // ------------------------------------------------------------------------------------
        internal UltraLicenseAttribute(string componentName)
            : base(componentName)
        {
        }

        // ------------------------------------------------------------------------------------
        private static UltraProductInfoBase[] products = new UltraProductInfoBase[] { 
                    new UltraProductInfo( "UltraWinSuite", "Infragistics.UltraWinSuite.NET", "8102", new Guid("{45D15D75-8828-4224-B4BB-15C6F3144D34}"), true, 2,  0)
                , new UltraProductInfo( "NetAdvantage Suite", "Infragistics.NET.Advantage", "8403", new Guid("{2353EDA0-6995-4113-807F-9EB2D7E31649}"), true, 2,  0)

        };

        // ------------------------------------------------------------------------------------
        public override UltraProductInfoBase[] GetLicensedWithProducts()
        {
            return products;
        }
    }
}
