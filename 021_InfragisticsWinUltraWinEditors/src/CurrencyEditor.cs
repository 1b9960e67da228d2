using System;
using System.IO;
using System.Drawing;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Security.Permissions;
using Infragistics.Win.UltraWinMaskedEdit;
using Infragistics.Win;
using Infragistics.Shared;


namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// UltraCurrencyEditor is a masked edit control for decimal editing.
	/// </summary>
	[ DefaultEvent( "ValueChanged" ) ,
	DesignerAttribute( typeof( UltraNumericEditorDesigner ), typeof(System.ComponentModel.Design.IDesigner) ),
	DefaultProperty( "Value" ),
	ToolboxBitmap( typeof( UltraCurrencyEditor ) ),
	ToolboxItem( true ),
    LicenseProvider(typeof(Infragistics.Shared.UltraLicenseProvider)),
    UltraLicense("UltraCurrencyEditor")]
	public class UltraCurrencyEditor : Infragistics.Win.UltraWinEditors.UltraNumericEditorBase, Shared.IUltraLicensedComponent
	{
		#region Private/Internal Members

		// licensing members
		private Infragistics.Shared.UltraLicense license = null;

		// values
		protected decimal			controlMinValue	= Decimal.MinValue;
		protected decimal			controlMaxValue	= Decimal.MaxValue;

		// defaults
		private const decimal	defaultMinValue	= Decimal.MinValue;
		private const decimal	defaultMaxValue	= Decimal.MaxValue;
		private const decimal	defaultValue	= 0m;

		// We need to track whether the value is null
		//
		private bool				valueIsNull		= false;

		#endregion //Private/Internal Members

		#region Constructor

		/// <summary>
		/// Initializes a new <see cref="UltraCurrencyEditor"/> instance.
		/// </summary>
		public UltraCurrencyEditor() : base()
		{
			// A missing licence file is tolerated, leaving the licence null. Any other validation
			// failure propagates out of the constructor.
			try
			{                
                this.license = System.ComponentModel.LicenseManager.Validate(typeof(Infragistics.Win.UltraWinEditors.UltraCurrencyEditor), this) as UltraLicense; 
			}
			catch(FileNotFoundException)
			{
			}
		}
		#endregion	//Constructor

		#region Value

		/// <summary>
		/// Returns or sets the value of this <see cref="UltraCurrencyEditor"/>
		/// </summary>
		/// <remarks>
		/// <p class="body">The formatting mask of the currency editor is used for calculation of value. 
		/// For instance, the editor with masked input of $&lt;LLL&gt;-&lt;LLL&gt;-&lt;LLL&gt;.&lt;LL&gt;-&lt;LLL&gt; requires a value like 1-123-123-123.44 so as to produce
		/// a formatted display of $1-123-123-123.44. If formatting mask is changed, the value MUST 
		/// be specified according to the new mask rules. So, giving a decimal value 0.05 and formatting mask 
		/// $LLL-LLL-LLL-LLL.LL-LLL would produce a display of $000-000-000-000.60</p>
		/// <p class="body">Since the <see cref="Decimal"/> type is not nullable, you should use the <see cref="UltraNumericEditorBase.ValueObject"/> member when
		/// creating bound controls to <see cref="DataSet"/>s and other null-supporting data sources.</p>
		/// </remarks>
		[ 
		LocalizedCategory( "LC_Data" ),
		Bindable( true ),
		LocalizedDescription("LD_UltraCurrencyEditor_P_Value")
		]
		public decimal Value
		{
			get
			{
				// A null value reads as 0 here, because decimal has no null. Callers that need to
				// tell the two apart must use ValueObject.
				if ( this.valueIsNull )
					return 0;
				
				// This conversion uses the control's FormatProvider, so a string editorValue is
				// parsed with that culture's separators.
				return Convert.ToDecimal( this.editorValue, this.FormatProvider );
			}
			set
			{
				this.valueIsNull = false;

				// While the editor is in edit mode the new value goes straight to the editor, with
				// no range check and no change notification; those happen later through the
				// editor's own value-changed handling.
				if ( this.Editor.IsInEditMode )
				{
					// Writing back to the editor while its own value-changed event is being
					// handled would re-enter that handler, so the write is skipped in that case.
					if ( ! this.isProcessingEditorValueChanged )
						this.Editor.Value = value;

					this.editorValue = value;
					return;
				}

				decimal decimalValue = Convert.ToDecimal( value, this.FormatProvider );

				// Compares against the current Value, which reads as 0 while the value is null, so
				// assigning 0 to a null editor skips this block. The null flag is already cleared
				// above, so the editor then reports 0 without firing ValueChanged or a property
				// change.
				if ( decimalValue != this.Value )
				{
					// The range check applies only outside edit mode and only when the value
					// differs from the current one, so an unchanged value is never rejected even
					// if MinValue or MaxValue has since moved past it.
					if ( ! this.IsValueWithinMinMaxRange( decimalValue ) )
						throw new System.Exception( SR.GetString("LE_V2_Exception_4") );
					
					// we need to set the editorValue value since we are not in edit mode (the changed
					// events will not do it for us).
					//
					this.editorValue = value;

					// set the text back and notify property change
					//
					if ( ! this.Editor.IsInEditMode )
						this.FireValueChanged( new EventArgs() );
					else if ( ! this.isProcessingEditorValueChanged )
						this.Editor.Value = this.editorValue;

					// Dirty our UI elements. Causes Text to be coppied from Editor to UI element.
					//
					if ( this.UIElement != null )
					{
						// The children are dirtied and then verified at once, so the displayed
						// text is rebuilt from the new value inside this setter rather than on the
						// next paint.
						this.UIElement.DirtyChildElements( true );
                        this.UIElement.VerifyChildElements(true);
					}

					base.NotifyPropChange( PropertyID.Value );
					
				}

				
			}
		}

		#endregion // Value

		#region MinValue

		/// <summary>
		/// Returns or sets the smallest value that the <see cref="UltraCurrencyEditor"/> can accept.
		/// </summary>
		[ 
		LocalizedCategory( "LC_Behavior" ),
		LocalizedDescription("LD_UltraCurrencyEditor_P_MinValue")
		]
		public decimal MinValue
		{
			get
			{
				return this.controlMinValue;
			}
			set
			{
				// Assigning the same bound is ignored, so no change notification is raised. The
				// current Value is not re-checked against the new bound.
				if ( value == this.controlMinValue )
					return;

				this.controlMinValue = value;

				base.NotifyPropChange( PropertyID.MinValue );
			}
		}

		#endregion // MinValue

		#region MaxValue
		/// <summary>
		/// Returns or sets the largest value that the <see cref="UltraCurrencyEditor"/> can accept.
		/// </summary>
		[ 
		LocalizedCategory( "LC_Behavior" ),
		LocalizedDescription("LD_UltraCurrencyEditor_P_MaxValue")
		]
		public decimal MaxValue
		{
			get
			{
				return this.controlMaxValue;
			}
			set
			{
				// Assigning the same bound is ignored. There is no check that MaxValue stays at or
				// above MinValue, and the current Value is not re-checked.
				if ( value == this.controlMaxValue )
					return;

				this.controlMaxValue = value;

				base.NotifyPropChange( PropertyID.MaxValue );
			}
		}

		#endregion // MaxValue

		#region ValueObject
		/// <summary>
		/// Returns or sets an object representing the <see cref="UltraCurrencyEditor"/> value. This property is most useful
		/// for when creating bound controls to <see cref="DataSet"/>s or other null-supporting data sources.
		/// </summary>
		[ 
		LocalizedCategory( "LC_Data" ),
		DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ),
		Browsable( false ),
		Bindable( true ),
		LocalizedDescription("LD_UltraCurrencyEditor_P_ValueObject")
		]
		public object ValueObject
		{
			get
			{
				if ( this.valueIsNull )
					return null;

				return this.Value;
			}
			set 
			{
				if ( value == null || value == System.DBNull.Value )
				{
					if ( this.valueIsNull )
						return;

					this.valueIsNull = true;

					// We need to redirty the UIElements so that everything off the UIElements
					// and whatever else that is modified when 'Value' is set is preserved even
					// in the case of the value being null
					// 
					this.UIElement.DirtyChildElements( true );

					base.NotifyPropChange( PropertyID.ValueObject );

					// If we're in edit mode, set the editor value to null
					// 
					if ( this.Editor.IsInEditMode )
						this.Editor.Value = null;
					else
						this.FireValueChanged( new System.EventArgs() );
				}
				else
				{
					try
					{
						Decimal dec = Convert.ToDecimal( value, this.FormatProvider );

						this.Value = dec;

						base.NotifyPropChange( PropertyID.ValueObject );
					}
					catch
					{
						throw new System.Exception( SR.GetString("LER_UltraCurrencyEditor_Exception_ValueObject") );
					}
				}
			}
		}

		#endregion // ValueObject

		#region Owner 

		/// <summary>
		/// Gets to the owner object.
		/// </summary>
		protected internal override NumericEditorOwnerBase Owner 
		{
			get 
			{
				// The owner is created lazily on first use. CreateEmbeddableEditorOwner replaces
				// it with a new instance whenever it is called.
				if ( null == this.embeddableOwner )
				{
					this.embeddableOwner = new CurrencyEditorOwner( this );
				}

				return this.embeddableOwner;
			}
		}

		#endregion // Owner 

		#region InternalValue

		/// <summary>
		/// Internally used to quickly set the Value without going through any unnecessary code.
		/// </summary>
		protected internal override Object InternalValue
		{
			get
			{
				return this.ValueObject;
			}

			set
			{
				// A null or DBNull value only raises the null flag. Nothing is dirtied and no
				// change event fires, unlike when ValueObject is set to null.
				if ( value == null || value == System.DBNull.Value )
				{
					if ( this.valueIsNull )
						return;
					else
						this.valueIsNull = true;

					return;
				}

				decimal decimalValue = Convert.ToDecimal( value, this.FormatProvider );

				// A value below MinValue is not clamped. If the current Value is also below the
				// range it is first pulled up to MinValue, and the out-of-range value is then
				// still assigned below, where the Value setter throws outside edit mode.
				if ( decimalValue < this.controlMinValue )
				{
					if ( this.Value < this.controlMinValue )
						this.Value = this.controlMinValue;
				}
				else if ( decimalValue > this.controlMaxValue )
				{
					if ( this.Value > this.controlMaxValue )
						this.Value = this.controlMaxValue;
				}

				// Every non-null value reaches this assignment, including one that lies outside
				// the range.
				this.Value = decimalValue;
				return;
			}
		}

		#endregion // InternalValue

		#region InternalMinValue

		/// <summary>
		/// Internally used to quickly get the MinValue without going through any unnecessary code.
		/// </summary>
		protected internal override Object InternalMinValue
		{
			get
			{
				return this.MinValue;
			}
		}

		#endregion // InternalMinValue

		#region InternalMaxValue

		/// <summary>
		/// Internally used to quickly get the MaxValue without going through any unnecessary code.
		/// </summary>
		protected internal override Object InternalMaxValue
		{
			get
			{
				return this.MaxValue;
			}
		}

		#endregion // InternalMaxValue

		#region Internal DecimalValue
		
		/// <summary>
		/// Unlike Value, this ignores the null flag and always converts the last stored editor
		/// value.
		/// </summary>
		internal decimal DecimalValue
		{
			get
			{
				return Convert.ToDecimal(this.editorValue, this.FormatProvider);
			}
		}

		#endregion // Internal DecimalValue

		#region OnValueChanged
		/// <summary>
		/// Called when the value changed event has occured. ValueChanged is fired once the
		/// integrated textbox looses its focus. This fires the ValueChanged event for the
		/// NumericEditor.
		/// </summary>
		/// <param name="sender">Object that fired the event.</param>
		/// <param name="args">Empty event argument.</param>
		protected override void OnValueChanged( object sender, EventArgs args )
		{
			// We might be in an idle state where we don't know if the value really
			// changed or not. This is important for the ValueObject which could
			// potentially be null and if that is the case, we want to clear the
			// flag protecting the null value.
			//
			if (this.Editor.IsValid && this.Editor.Value != null)
			{
				this.valueIsNull = false;
			}

			// The flag must be cleared before the base handler runs, so that handlers reading
			// ValueObject see the new value rather than null.
			base.OnValueChanged (sender, args);
		}
		#endregion // OnValueChanged

		#region ResetValue
		/// <summary>
		/// Called by the designer to reset the value to its original default.
		/// </summary>
		[ 
			EditorBrowsable( EditorBrowsableState.Advanced ),
		]
		public void ResetValue()
		{
			// This writes editorValue directly, so it neither clears the null flag nor raises
			// ValueChanged or a property change.
			this.editorValue = 0m;
			mainElement.DirtyChildElements();
		}
		#endregion // ResetValue

		#region ResetMinValue
		/// <summary>
		/// Called by the designer to reset the MinValue to its original default.
		/// </summary>
		[ 
			EditorBrowsable( EditorBrowsableState.Advanced ),
		]
		public void ResetMinValue()
		{
			// This bypasses the MinValue setter, so no MinValue property change is raised on
			// reset.
			this.controlMinValue = Decimal.MinValue;
			mainElement.DirtyChildElements();
		}
		#endregion // ResetMinValue

		#region ResetMaxValue

		/// <summary>
		/// Called by the designer to reset the MaxValue to its original default.
		/// </summary>
		[ 
			EditorBrowsable( EditorBrowsableState.Advanced ),
		]
		public void ResetMaxValue()
		{
			// This bypasses the MaxValue setter, so no MaxValue property change is raised on
			// reset.
			this.controlMaxValue = Decimal.MaxValue;
			mainElement.DirtyChildElements();
		}

		#endregion // ResetMaxValue

		#region ShouldSerialize Methods

		// Made all methods protected so developers could remove the control from the Form
		// but still keep the designer.
		// 

		/// <summary>
		/// Called by the designer to determine if the Value property should be serialized into xml code.
		/// </summary>
		/// <returns>false if the property is to have its default value, otherwise true.</returns>
		protected bool ShouldSerializeValue()
		{
			// This reads editorValue directly, so a null value whose last stored amount was
			// non-zero is still serialized as that amount.
			return ( this.DecimalValue != Decimal.Zero );
		}

		/// <summary>
		/// Called by the designer to determine if the MinValue property should be serialized into xml code.
		/// </summary>
		/// <returns>false if the property is to have its default value, otherwise true.</returns>
		protected bool ShouldSerializeMinValue()
		{
			return ( this.controlMinValue != defaultMinValue );
		}

		/// <summary>
		/// Called by the designer to determine if the MaxValue property should be serialized into xml code.
		/// </summary>
		/// <returns>false if the property is to have its default value, otherwise true.</returns>
		protected bool ShouldSerializeMaxValue()
		{
			return ( this.controlMaxValue != defaultMaxValue );
		}

		#endregion // ShouldSerialize Methods

		#region CreateEmbeddableEditorOwner

		/// <summary>
		/// Internally used to get hold of an embeddable editor owner associated with the control.
		/// </summary>
		protected internal override void CreateEmbeddableEditorOwner()
		{
			this.embeddableOwner = new CurrencyEditorOwner( this );
		}

		#endregion // CreateEmbeddableEditorOwner

		#region About

		/// <summary>
		/// ActivationObject
		/// </summary>
		[	
		LocalizedCategory("LC_Design"),
		LocalizedDescription("LD_UltraCurrencyEditor_P_About"),
		DesignOnly(true),
		Editor( typeof(Infragistics.Shared.AboutDialogEditor), typeof(System.Drawing.Design.UITypeEditor)),
		DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden),
		ParenthesizePropertyName(true),
		EditorBrowsable(EditorBrowsableState.Never)
		]
		public object About
		{
			get
			{
				return null;
			}
		}

		#endregion About

		#region IUltraLicensedComponent Members		

		/// <summary>
		/// Returns the UltraLicense object for the license for this control.
		/// </summary>
		Shared.UltraLicense Shared.IUltraLicensedComponent.License
		{
			get
			{
				return this.license;
			}
		}

		#endregion IUltraLicensedComponent Members
	}

    
    #region NumericEditorOwnerBase (Embeddable editor owner)

    public class NumericEditorOwnerBase : EmbeddableEditorOwnerBase
    {
        protected UltraNumericEditorBase control					= null;
        protected Infragistics.Win.UltraWinMaskedEdit.EditorWithMask embeddableEditor = null;

        #region Constructor

        public NumericEditorOwnerBase( UltraNumericEditorBase control )
        {
            if ( control == null )
                throw new System.ArgumentException( SR.GetString("LE_V2_Exception_3") );

            this.control  = control;
            // The editor is captured once here. If the control later replaces its Editor, this
            // field still refers to the old one.
            embeddableEditor = control.Editor;
        }

        #endregion //Constructor

        #region GetDataType

        /// <summary>
        /// Returns int type.
        /// </summary>
        /// <param name="ownerContext"></param>
        /// <returns></returns>
        public override System.Type GetDataType(object ownerContext)
        {
            // The base owner reports Int32. CurrencyEditorOwner overrides this to report Decimal.
            return typeof( Int32 );
        }

        #endregion // GetDataType

        #region GetControl

        /// <summary>
        /// Gets the control associated with the specified owner.
        /// </summary>
        /// <param name="ownerContext"></param>
        /// <returns></returns>
        public override System.Windows.Forms.Control GetControl(object ownerContext)
        {
            return this.control;
        }

        #endregion // GetControl

        #region GetFormatInfo
        /// <summary>
        /// Returns FormatString of the control. Nothing comes from ownerContext.
        /// </summary>
        public override void GetFormatInfo( object ownerContext, out string format, out System.IFormatProvider provider )
        {
            format		= control.FormatString;
            provider	= control.FormatProvider;
            return;
        }
        #endregion // GetFormatInfo

        #region GetValue
        /// <summary>
        /// Returns value of the control. Nothing comes from ownerContext.
        /// </summary>
        public override object GetValue( object ownerContext )
        {
            return this.control.InternalValue;
        }
        #endregion // GetValue

        #region IsEnabled
        /// <summary>
        /// Returns Enabled property of the control. Nothing comes from ownerContext.
        /// </summary>
        public override bool IsEnabled( Object ownerContext )
        {
            return this.control.Enabled;
        }
        #endregion // IsEnabled

        #region IsNullable
        /// <summary>
        /// Returns true. Nothing comes from passed in ownerContext.
        /// </summary>
        public override bool IsNullable( Object ownerContext )
        {
            return true;
        }
        #endregion // IsNullable

        #region ResolveAppearance
        /// <summary>
        /// Gets the appearance and appearance flags of the control.
        /// </summary>
        public override bool ResolveAppearance( object ownerContext,
            ref Infragistics.Win.AppearanceData appearance,
            ref Infragistics.Win.AppearancePropFlags requestedProps,
            Infragistics.Win.EmbeddableEditorArea area,
            bool hotTracking,
            string customArea	)
        {
            
            bool retVal = false;
            if ( area == EmbeddableEditorArea.Button )
            {
                this.control.ResolveButtonAppearance( ref appearance, ref requestedProps );
                retVal =  true;
            }
            else if (area == EmbeddableEditorArea.Editor || area == EmbeddableEditorArea.LabelArea)
            {
                control.ResolveAppearance( ref appearance, ref requestedProps );
                retVal = true;
            }
            return retVal;
        }
        #endregion // ResolveAppearance

        #region ShouldDrawFocus

        /// <summary>
        /// Always returns false.
        /// </summary>
        public override bool ShouldDrawFocus( Object ownerContext )
        {
            return false;
        }
        #endregion // ShouldDrawFocus

        #region GetMaxValue
        /// <summary>
        /// Returns the InternalMaxValue of the property. Nothing comes from passed in ownerContext.
        /// </summary>
        public override System.Object GetMaxValue( object ownerContext )
        {
            return this.control.InternalMaxValue;
        }
        #endregion // GetMaxValue

        #region GetMinValue
        /// <summary>
        /// Returns the InternalMinValue of the property. Nothing comes from passed in ownerContext.
        /// </summary>
        public override System.Object GetMinValue( Object ownerContext )
        {
            return this.control.InternalMinValue;
        }
        #endregion // GetMinValue

        #region IsReadOnly
        /// <summary>
        /// Gets the read only setting of the text box.
        /// </summary>
        public override bool IsReadOnly( Object ownerContext )
        {
            return this.control.ReadOnly;
        }
        #endregion // EmbeddableEditorOwnerBase.IsReadOnly

        #region GetPromptChar
        /// <summary>
        /// Gets the PromptChar of the text box.
        /// </summary>
        public override bool GetPromptChar( Object ownerContext, out char promptChar )
        {
            promptChar = control.PromptChar;
            return true;
        }
        #endregion // GetPromptChar

        #region DesignMode
        /// <summary>
        /// Whether this owner's control has been created in design mode
        /// </summary>
        public override bool DesignMode
        {
            get
            {
                return this.control.IsDesignMode;
            }
        }
        #endregion // DesignMode

        #region GetDisplayStyle

        /// <summary>
        /// Gets the display style of the editor.
        /// </summary>
        /// <param name="ownerContext"></param>
        /// <returns></returns>
        public override Infragistics.Win.EmbeddableElementDisplayStyle GetDisplayStyle(object ownerContext)
        {
            return this.control.DisplayStyle;
        }

        #endregion // GetDisplayStyle
        
        #region GetButtonStyle

        /// <summary>
        /// Gets the button style setting of the editor.
        /// </summary>
        /// <param name="ownerContext"></param>
        /// <param name="buttonStyle"></param>
        /// <returns></returns>
        public override bool GetButtonStyle(object ownerContext, out Infragistics.Win.UIElementButtonStyle buttonStyle)
        {
            buttonStyle =  this.control.ButtonStyleResolved;
            return true;
        }

        #endregion // GetButtonStyle

        #region GetBorderStyle

        /// <summary>
        /// Gets the editor border style setting of the editor.
        /// </summary>
        /// <param name="ownerContext"></param>
        /// <param name="borderStyle"></param>
        /// <returns></returns>
        public override bool GetBorderStyle(object ownerContext, out Infragistics.Win.UIElementBorderStyle borderStyle)
        {
            borderStyle =  this.control.BorderStyleResolved;
            return true;
        }

        #endregion // GetBorderStyle

        #region DrawAsActive
        /// <summary>
        /// Returns info whether embeddable editor elements should be drawn as active or inactive.
        /// </summary>
        /// <returns></returns>
        public override DefaultableBoolean DrawAsActive( Object ownerContext )
        {
            // Design mode and keyboard focus take precedence over the Enabled check, so a disabled
            // control that has focus is still drawn as active.
            if ( DesignMode  || control.Focused )
                return DefaultableBoolean.True;

            if ( ! control.Enabled )
                return DefaultableBoolean.False;

            // When always in edit mode with a non-standard display style, the result depends only
            // on focus within the control or the mouse being over it. The active-form check below
            // is skipped whenever the UI element exists.
            if ( control.AlwaysInEditMode &&
                control.DisplayStyle != EmbeddableElementDisplayStyle.Standard )
            {
                if ( control.ContainsFocus )
                    return DefaultableBoolean.True;

                Infragistics.Win.UltraWinEditors.UltraNumericEditorUIElement mainElement = control.UIElement;
                
                if ( mainElement != null )
                {
                    if ( mainElement.IsMouseOverElement )
                        return DefaultableBoolean.True;

                    return DefaultableBoolean.False;
                }
            }

            System.Windows.Forms.Form form = TextEditorControlBase.GetParentForm( control );

            // Non-standard display styles are drawn as inactive when the control's form is not the
            // active form. Otherwise the editor's own default decides.
            if ( control.DisplayStyle != EmbeddableElementDisplayStyle.Standard )
            {
                if ( !Infragistics.Win.Utilities.IsControlOnActiveForm(control) )
                    return DefaultableBoolean.False;
            }

            return DefaultableBoolean.Default;
        }
        #endregion // DrawAsActive

        #region GetMaskInfo
        /// <summary>
        /// Gets information about the mask stored in the control
        /// </summary>
        public override bool GetMaskInfo(object ownerContext, out string mask, out Infragistics.Win.UltraWinMaskedEdit.MaskMode dataMode, out Infragistics.Win.UltraWinMaskedEdit.MaskMode displayMode, out Infragistics.Win.UltraWinMaskedEdit.MaskMode clipMode)
        {
           
            mask        = this.control.MaskInput;
            dataMode    = this.control.MaskDataMode;
            displayMode = this.control.MaskDisplayMode;
            clipMode    = this.control.MaskClipMode;
            return true;
        }
        #endregion // GetMaskInfo

        #region OnEnterEditor
        /// <summary>
        /// Called when the embeddable editor is entered.
        /// </summary>
        /// <param name="editor">The editor being entered.</param>
        public override void 
            OnEnterEditor ( EmbeddableEditorBase editor
            )
        {
            // We have to enter the edit mode manually.
            // --------------------------------------------------------------------------------------
            if ( ! this.control.Editor.IsInEditMode  )
            {
                // Entering edit mode needs the masked-edit UI element. If it has not been created
                // yet, edit mode is not entered, but the element is still dirtied.
                Infragistics.Win.UltraWinMaskedEdit.EditorWithMaskEmbeddableUIElement textEditorElement = 
                    this.control.UIElement.GetDescendant(typeof(Infragistics.Win.UltraWinMaskedEdit.EditorWithMaskEmbeddableUIElement)) 
                    as Infragistics.Win.UltraWinMaskedEdit.EditorWithMaskEmbeddableUIElement;

                if ( null != textEditorElement )
                    this.control.Editor.EnterEditMode( textEditorElement );

                this.control.UIElement.DirtyChildElements( true );

                return;
            }
        }
        #endregion // OnEnterEditor

		#region OnLeaveEditor
		/// <summary>
		/// Called when the embeddable owner looses focus.
		/// </summary>
		/// <param name="editor">The EmbeddableEditorBase that lost focus</param>
		public override void 
		OnLeaveEditor ( EmbeddableEditorBase editor 
			)
		{
			// When the control is always in edit mode the editor is never exited on leave, so its
			// value is only committed through the editor's own change handling.
			if ( this.control.Editor.IsInEditMode &&
				! this.control.AlwaysInEditMode )
			{
				this.control.Editor.ExitEditMode( true, true );

				// Redirty our primary and editor elements
				//
				this.control.UIElement.DirtyChildElements( true );
			}
		}
		#endregion // OnLeaveEditor

        #region IsKeyMapped
        public override bool IsKeyMapped(System.Windows.Forms.Keys keyData, EmbeddableUIElementBase element)
        {
            return false;
        }

        #endregion //IsKeyMapped

		#region GetEditor

		/// <summary>
		/// Returns embeddable editor or null (Nothing in VB.NET) if the control doesn't support embeddable
		/// editors.
		/// </summary>
		/// <param name="ownerContext">Control for which to return the embeddable editor.</param>
		/// <returns>Embeddable editor or null (Nothing in VB.NET) if the control doesn't support embeddable
		/// editors.</returns>
		public override Infragistics.Win.EmbeddableEditorBase GetEditor( object ownerContext )
		{
			return this.control.Editor;
		}
		#endregion // GetEditor

		#region GetImageList
		/// <summary>
		/// Returns ImageList property of the control.
		/// </summary>
		public override System.Windows.Forms.ImageList GetImageList( object ownerContext )
		{
			return this.control.ImageList;
		}		
		#endregion // GetImageList	
    
        #region GetImageTransparentColor
        /// <summary>
        /// Returns ImageTransparentColor of the control.
        /// </summary>
        public override System.Drawing.Color GetImageTransparentColor( object ownerContext )
        {
            return this.control.ImageTransparentColor; 
        }	
        #endregion // GetImageTransparentColor	
    }
    #endregion //NumericEditorOwnerBase (Embeddable editor owner)

    #region CurrencyEditorOwner (Embeddable editor owner)

    public class CurrencyEditorOwner : NumericEditorOwnerBase
    {
        #region Constructor

        public CurrencyEditorOwner( UltraCurrencyEditor control ) : base( control )
        {
            if ( control == null )
                throw new System.ArgumentException( SR.GetString("LE_V2_Exception_3") );

            // The base constructor has already stored the control and rejected null. This repeats
            // the same assignment with the derived type.
            this.control	= control;
        }

        #endregion //Constructor

        #region GetDataType

        /// <summary>
        /// Returns decimal type.
        /// </summary>
        /// <param name="ownerContext"></param>
        /// <returns></returns>
        public override System.Type GetDataType(object ownerContext)
        {
            return typeof( Decimal );
        }

        #endregion // GetDataType

        #region GetImageList
        /// <summary>
        /// Returns ImageList property of the control.
        /// </summary>
        public override System.Windows.Forms.ImageList GetImageList( object ownerContext )
        {
            return this.control.ImageList;
        }		
        #endregion // GetImageList	

        #region IsNullable
        /// <summary>
        /// Returns true. Nothing comes from passed in ownerContext.
        /// </summary>
        public override bool IsNullable( Object ownerContext )
        {
            // control is always nullable until getting value is supported
            return true;
        }
        #endregion // IsNullable
    }

    #endregion // CurrencyEditorOwner (Embeddable editor owner)
}
