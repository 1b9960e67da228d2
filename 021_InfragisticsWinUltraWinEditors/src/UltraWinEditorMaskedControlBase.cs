using System;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using Infragistics.Shared;
using Infragistics.Win;
using Infragistics.Win.UltraWinMaskedEdit;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// A base class for controls that use a MaskEditor as its edit-mode editor.
	/// </summary>
	public abstract class UltraWinEditorMaskedControlBase : UltraControlBase, ISupportInitialize
	{
		#region Private Members

		/// <summary>
		/// The AutoSize default is kept in one field shared by the initializer, the reset and the
		/// serialization test, so the three stay in agreement.
		/// </summary>
		private const bool defaultAlwaysInEditMode = false;
		private static readonly bool defaultAutoSize = true;
		private bool readOnly = false;
		private bool isInitializing = false;
		private bool autoSize = defaultAutoSize;
		private bool alwaysInEditMode = false;

		private System.Windows.Forms.Form parentForm = null;

		#endregion	//Private Members

		#region Abstract	

		/// <summary>
		/// Returns the EditorWithMask object embedded in the control.
		/// </summary>
		protected internal abstract EditorWithMask GetEditor();

		/// <summary>
		/// Returns the MaskMode used to specify how the control displays itself.
		/// </summary>
		protected internal abstract MaskMode GetMaskDisplayMode();

		/// <summary>
		/// Returns whether the control is supporting nullable fields.
		/// </summary>
		protected internal abstract bool GetNullable();

		/// <summary>
		/// Returns the text used to represent nulls.
		/// </summary>
		protected internal abstract string GetNullText();

		/// <summary>
		/// Returns the value of the Value property.
		/// </summary>
		protected internal abstract object GetValue();

		/// <summary>
		/// Sets the new value of the Value property.
		/// </summary>
		protected internal abstract void SetValue( object newVal );

		/// <summary>
		/// Returns the UIElement for the control.
		/// </summary>
		protected internal abstract UIElement GetUIElement();
		
        /// <summary>
		/// Autosizes the control if the autosize property is true.
		/// </summary>
		protected internal abstract void AutoSizeControl();
		
        /// <summary>
		/// Returns the edit owner of the control.
		/// </summary>
		protected internal abstract EmbeddableEditorOwnerBase GetOwner();

		#endregion	//Abstract	

		#region Properties

		#region SelectedText

		/// <summary>
		/// Provides access to the currently selected text.
		/// </summary>
		[ Browsable( false ),
		  DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]	
		public string SelectedText
		{
			get
			{
				return this.GetEditor().SelectedText;
			}
			set
			{
				// Equal values are ignored so that no property-change notification is raised
				// without a real change.
				if ( value != this.GetEditor().SelectedText )
				{
					this.GetEditor().SelectedText = value;

					this.NotifyPropChange( PropertyID.SelectedText );
				}
			}
		}
		
        #endregion	//SelectedText

		#region SelectionStart

		/// <summary>
		/// Provides access to the start of the currently selected text.
		/// </summary>
		[ Browsable( false ),
		  DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]	
		public int SelectionStart
		{
			get
			{
				return this.GetEditor().SelectionStart;
			}
			set
			{
				// Negative starts are silently ignored rather than passed to the editor; an upper
				// bound is not checked here.
				if ( value != this.GetEditor().SelectionStart &&
					 value >= 0 )
				{
					this.GetEditor().SelectionStart = value;
					this.NotifyPropChange( PropertyID.SelectionStart );
				}
			}
		}
		
        #endregion	//SelectionStart

		#region SelectionLength

		/// <summary>
		/// Provides access to the length of the currently selected text.
		/// </summary>
		[ Browsable( false ),
		  DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]	
		public int SelectionLength
		{
			get
			{
				return this.GetEditor().SelectionLength;
			}
			set
			{
				// Negative lengths are ignored in the same way as SelectionStart.
				if ( value != this.GetEditor().SelectionLength &&
					 value >= 0 )
				{
					this.GetEditor().SelectionLength = value;
					
					this.NotifyPropChange( PropertyID.SelectionLength );
				}
			}
		}
		
        #endregion	//SelectionLength

		#region Text

		/// <summary>
		/// Overriden. The text of the control.
		/// </summary>
		[ Browsable( false ),
		  DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ),
		  EditorBrowsable( EditorBrowsableState.Never ) ]	
		public override string Text
		{
			get
			{
				// In edit mode the live text is returned with both prompts and literals
				// (IncludeBoth); otherwise the stored value is formatted through the editor.
				if ( this.GetEditor().IsInEditMode )
					return this.GetEditor().GetText( MaskMode.IncludeBoth );

				object val = this.GetValue();

				return this.GetEditor().DataValueToText( val, this.GetOwner(), this );					
			}
			set
			{
				// In edit mode the text goes to the editor, and TextChanged is raised only in the
				// other branch, after Value has been set.
				if ( this.GetEditor().IsInEditMode )
					this.GetEditor().SetText( value );
				else
				{
					this.SetValue( value );

					this.OnTextChanged( new EventArgs() );
				}
			}
		}
        #endregion	//Text
        
		#region ReadOnly

		/// <summary>
		/// Indicates whether the editor is in read-only mode. 
		/// </summary>
		[LocalizedCategory("LC_Behavior"), 
		 LocalizedDescription("LD_UltraTextEditor_P_ReadOnly")]
		public bool ReadOnly
		{
			get 
			{
				return this.readOnly;
			}
			set 
			{
				if ( value != this.readOnly )
				{			
					this.readOnly = value;
					this.NotifyPropChange( PropertyID.ReadOnly );
				}
			}
		}

		/// <summary>
		/// Resets the ReadOnly property.
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetReadOnly()
		{
			this.ReadOnly = false;
			UIElement element = this.GetUIElement();

			if ( element != null )
				element.DirtyChildElements();
		}
		#endregion	//ReadOnly

		#region AutoSize

		/// <summary>
		/// Indicates whether the editor should automatically resize to fit the contents and specified font.
		/// </summary>
		[LocalizedCategory("LC_Behavior"), 
		 LocalizedDescription("LD_UltraNumericEditorBase_P_AutoSize")]
		public bool AutoSize
		{
			get { return this.autoSize; }

			set
			{
				if ( value != this.autoSize )
				{
					this.autoSize = value;

					// The size is recomputed at once so the new setting takes effect without
					// waiting for a resize.
					this.AutoSizeControl();	
					
					this.NotifyPropChange( PropertyID.AutoSize );
				}
			}
		}

		/// <summary>
		/// Resets the AutoSize property.
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetAutoSize()
		{
			// The field is written directly, so unlike the AutoSize setter this neither resizes
			// nor sends a change notification.
			this.autoSize = defaultAutoSize;
			UIElement element = this.GetUIElement();

			if ( element != null )
				element.DirtyChildElements();
		}

		/// <summary>
		/// Returns true if AutoSize should be persisted.
		/// </summary>
		protected bool ShouldSerializeAutoSize()
		{
			return this.autoSize != defaultAutoSize;
		}

		#endregion //AutoSize

		#region AlwaysInEditMode

		/// <summary>
		/// Indicates whether the control is always/never in edit mode.
		/// </summary>
		[LocalizedCategory("LC_Behavior"), 
		LocalizedDescription("LD_UltraNumericEditorBase_P_AlwaysInEditMode")]
		public bool AlwaysInEditMode
		{
			get { return this.alwaysInEditMode; }

			set
			{
				if ( this.alwaysInEditMode != value )
				{
					// The field is set before EnterEditMode is called, so any code reading
					// AlwaysInEditMode during that call already sees the new value.
					this.alwaysInEditMode = value;

					this.NotifyPropChange( PropertyID.AlwaysInEditMode );
					
					// Turning the mode off does not leave edit mode here; the editor stays in it
					// until it exits by its normal route.
					if( this.alwaysInEditMode )
						this.EnterEditMode();

					if ( this.GetUIElement() != null )
						this.GetUIElement().DirtyChildElements();
				}
			}
		}
	
        /// <summary>
		/// Resets the AlwaysInEditMode to its default value.
		/// </summary>
		[ EditorBrowsable( EditorBrowsableState.Advanced ) ]
		public void ResetAlwaysInEditMode()
		{
			this.AlwaysInEditMode = false;
		}
		#endregion //AlwaysInEditMode

		#region ParentForm
		internal Form ParentForm
		{
			get
			{
				// The parent form is looked up once and cached; a null result is simply looked up
				// again on the next access.
				if ( this.parentForm == null )
					this.parentForm = TextEditorControlBase.GetParentForm( this );

				return this.parentForm;
			}
		}
		#endregion ParentForm
				
        #endregion	//Properties

		#region Methods

		#region Public

		#region SelectAll
		/// <summary>
		/// Selects all the text in the control.
		/// </summary>
		public void SelectAll()
		{
			// Focusing normally starts edit mode; if it does not, there is no selection to set and
			// the method returns.
			if ( !this.GetEditor().IsInEditMode )
				this.Focus();

			if ( !this.GetEditor().IsInEditMode )
				return;

			string txt = this.Text;

			// Empty text leaves the selection untouched.
			if ( txt.Length == 0 )
				return;

			// Start is set before length so the length is measured from position 0.
			this.SelectionStart = 0;
			this.SelectionLength = txt.Length;
		}
		#endregion	//SelectAll

		#region CurrentState

		/// <summary>
		/// Returns a MaskEditState that specifies the current state of the editor.
		/// </summary>
		[ Browsable( false ),
		  DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]	
		public MaskedEditState CurrentState
		{
			get
			{
				return this.GetEditor().CurrentState;
			}
		}

		#endregion	//CurrentState

		#region KeyActionMappings

		/// <summary>
		/// Collection in which the keys that the editor will process in key event invokes and the actions 
		/// that will performed in response to that key, a combination of control and shift message, or a 
		/// combination thereof are defined.
		/// </summary>
		[ Browsable( false ),
		  DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]	
		public KeyActionMappings KeyActionMappings
		{
			get
			{
				return this.GetEditor().KeyActionMappings;
			}
		}

		#endregion	//KeyActionMappings

		#region PerformAction
		/// <summary>
		/// Executes a specificed <see cref="MaskedEditAction"/>.
		/// </summary>
		/// <param name="actionCode">Key or action that is to be performed.</param>
		/// <param name="shift">Specifies whether the editor applies a shift key message.</param>
		/// <param name="control">Specifies whether the editor applies a control key message.</param>
		public virtual bool PerformAction( MaskedEditAction actionCode, bool shift, bool control )
		{
			return this.GetEditor().PerformAction( actionCode, shift, control );
		}

		#endregion	//PerformAction

		#region Copy

		/// <summary>
		/// Copies the current selection in the embeddable text box to the Clipboard. 
		/// If no text is selected, this method has no effect.
		/// </summary>
		public void Copy()
		{
			// Outside edit mode there is no selection, so Copy, Cut and Paste do nothing.
			if ( this.GetEditor().IsInEditMode )
				this.GetEditor().Copy();
		}

		#endregion	//Copy

		#region Cut

		/// <summary>
		/// Moves the current selection in the embeddable text box to the Clipboard. 
		/// This method also clears the current selection in control if any text is
		/// selected.
		/// </summary>
		public void Cut()
		{
			if ( this.GetEditor().IsInEditMode )
				this.GetEditor().Cut();
		}

		#endregion	//Cut

		#region Paste

		/// <summary>
		/// Replaces the current selection in the entry field with contents of the 
		/// Clipboard.
		/// </summary>
		public void Paste()
		{
			if ( this.GetEditor().IsInEditMode )
				this.GetEditor().Paste();
		}

		#endregion	//Paste

		#endregion	//Public

		#region ISupportInitialize Members

		void ISupportInitialize.BeginInit()
		{
			// The flag is raised before OnBeginInit so overrides can already see IsInitializing as
			// true.
			this.isInitializing = true;
			this.OnBeginInit();
		}

		void ISupportInitialize.EndInit()
		{
			// The flag is cleared before OnEndInit, so overrides run their end-of-init logic with
			// IsInitializing already false.
			this.isInitializing = false;
			this.OnEndInit();
		}

		#endregion

		#region OnBeginInit

		/// <summary>
		/// Called during initialization of the control.
		/// </summary>
		protected virtual void OnBeginInit()
		{
		}

		/// <summary>
		/// Called at the end of the initialization of the control.
		/// </summary>
		protected virtual void OnEndInit()
		{
		}

		#endregion	//OnBeginInit

		#region IsInitializing

		internal bool IsInitializing
		{
			get
			{
				return this.isInitializing;
			}
		}

		#endregion	//IsInitializing

		#region OnSizeChanged

		/// <summary>
		/// Raises the SizeChanged event.
		/// </summary>
		/// <param name="e">An EventArgs that contains the event data.</param>
		protected override void OnSizeChanged(EventArgs e)
		{
			// AutoSize may resize the control again from inside this handler, which raises
			// SizeChanged once more.
			base.OnSizeChanged(e);

			if ( this.AutoSize )
				AutoSizeControl();
		}
		#endregion	//OnSizeChanged

		#region EnterEditMode

		internal abstract bool EnterEditMode();

		#endregion //EnterEditMode

		#region OnEnabledChanged

		/// <summary>
		/// Invoked when the control is notified that its Enabled property has changed.
		/// </summary>
		protected override void OnEnabledChanged(System.EventArgs e)
		{
			base.OnEnabledChanged (e);

			// Disabling leaves edit mode through ExitEditMode(true, true); enabling again restores
			// edit mode if AlwaysInEditMode is set.
			if ( this.Enabled == false && this.GetEditor().IsInEditMode )
			{
				this.GetEditor().ExitEditMode( true, true );
			}
			else if ( this.Enabled == true && 
				this.AlwaysInEditMode &&
				!this.GetEditor().IsInEditMode )
				this.EnterEditMode();
		}
		#endregion //OnEnabledChanged

		#endregion Methods

	}
}
