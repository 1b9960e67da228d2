using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing;
using System.Drawing.Design;
using System.Runtime.InteropServices;
using System.Security.Permissions;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using Infragistics.Shared;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// UltraWinColorPicker provides a fully featured ColorPicker control.
	/// </summary>
	[ 
	DesignerAttribute(typeof(UltraColorPickerDesigner), typeof(IDesigner)),
	UltraLicense("UltraColorPicker"),
	ToolboxBitmap(typeof(UltraColorPicker)),
	LicenseProvider(typeof(Infragistics.Shared.UltraLicenseProvider)),
	DefaultEvent("ColorChanged"),
	DefaultProperty("Color")
    ]
	public class UltraColorPicker : EditorWithTextDropDownControlBase, IProvidesEmbeddableEditor, Shared.IUltraLicensedComponent
	{
		/// <summary>
		/// Occurs when the value of the Win32 color is changed.
		/// </summary>
		[LocalizedCategory("LC_Action")]
		[LocalizedDescription("LD_UltraColorPicker_E_ColorChanged")]
		public event System.EventHandler ColorWin32Changed;

		/// <summary>
		/// Occurs when the value of the Ole color is changed.
		/// </summary>
		[LocalizedCategory("LC_Action")]
		[LocalizedDescription("LD_UltraColorPicker_E_ColorChanged")]
		public event System.EventHandler ColorOleChanged;

		/// <summary>
		/// Occurs when the value of the Html color is changed.
		/// </summary>
		[LocalizedCategory("LC_Action")]
		[LocalizedDescription("LD_UltraColorPicker_E_ColorChanged")]
		public event System.EventHandler ColorHtmlChanged;

		/// <summary>
		/// Occurs when the value of the color of the System.Drawing.Color property is changed.
		/// </summary>
		[LocalizedCategory("LC_Action")]
		[LocalizedDescription("LD_UltraColorPicker_E_ColorChanged")]
		public event System.EventHandler ColorChanged;

		/// <summary>
		/// Hides inherited event.
		/// </summary>
        [EditorBrowsableAttribute(EditorBrowsableState.Never), 
         Obsolete("This event is no longer supported and will be removed in a future version of control.", false), 
         Browsable(false)
        ]
		public override event EventHandler SelectionChangeCommitted;

		/// <summary>
		/// Hides inherited event.
		/// </summary>
		[EditorBrowsableAttribute(EditorBrowsableState.Never), 
         Obsolete("This event is no longer supported and will be removed in a future version of control.", false), 
         Browsable(false)
        ]
		public override event EventHandler SelectionChanged;

		Infragistics.Shared.UltraLicense Infragistics.Shared.IUltraLicensedComponent.License
		{
			get { return this.license; }
		}

		#region New Embeddable Architecture
        [LocalizedDescription("LD_UltraColorPicker_P_About")]
        [LocalizedCategory("LC_Design")]
        [DesignOnly(true)]
        [Editor(typeof(Infragistics.Shared.AboutDialogEditor), typeof(System.Drawing.Design.UITypeEditor))]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ParenthesizePropertyName(true)]
        [EditorBrowsableAttribute(EditorBrowsableState.Never)]
        public object About
        {
            get { return null; }
        }


		/// <summary>
		/// Gets the <see cref="Editor"/>.
		/// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [EditorBrowsableAttribute(EditorBrowsableState.Advanced)]
		public EmbeddableEditorBase Editor
		{
			get
			{
				return this.ProvidedEditor;
			}
		}
		#endregion //New Embeddable Architecture
		
		private Infragistics.Shared.UltraLicense license = null;
		private System.ComponentModel.Container components = null;

		/// <summary>
		/// The default constructor.
		/// </summary>
		public UltraColorPicker() : base()
		{
			try 
			{
				// The license is left null when validation hits FileNotFoundException; other
				// licensing exceptions still escape the constructor.
				this.license = LicenseManager.Validate(typeof (UltraColorPicker), this) as Infragistics.Shared.UltraLicense;
			} 
			catch (System.IO.FileNotFoundException) 
			{
				// ignore this caused by broken licensing scheme in the runtime license - 
				// the exc is thrown during an uninstall.
				//
			}
			// This call is required by the Windows.Forms Designer. ;
			InitializeComponent();
		}

		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
		}
		
		// Clean up any resources being used.
		//
		protected override void Dispose(bool disposing)
		{
			// Dispose the user code.
			//
			if (disposing && this.components != null)
				this.components.Dispose();

			// Dispose the base class.
			//
			base.Dispose(disposing);
		}

		/// <summary>
		/// Creates the edit control specific to the embeddable editor.
		/// </summary>
		/// <returns>The control object</returns>
		protected override EditorWithText CreateEditorWithText()
		{
			return new ColorPickerEditor();
		}

		/// <summary>
		/// Creates the edit control specific to the embeddable editor.
		/// </summary>
		/// <param name="owner"></param>
		/// <returns>The control object</returns>
		protected override EditorWithText CreateEditorWithText(Infragistics.Win.EmbeddableEditorOwnerBase owner)
		{
			return new ColorPickerEditor(owner);
		}

		/// <summary>
		/// Creates the owner used by the embeddable editor.
		/// </summary>
		/// <returns>The owner object</returns>
		protected override EmbeddableEditorOwnerBase CreateOwner()
		{
			return new ColorPickerControlOwnerInfo(this);
		}

		/// <summary>
		/// Called when the value of the editor changes.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="args"></param>
		override protected void OnValueChanged(object sender, EventArgs args)
		{
			// Value is copied into colorValue only when the editor reports it valid and non-null;
			// the cast sits in a try so a non-Color value leaves colorValue unchanged instead of
			// throwing.
			if (this.ControlEditor.IsValid && this.ControlEditor.Value != null )
			{
				try
				{
					this.colorValue = (Color) this.ControlEditor.Value;
				}
				catch { }

				// This cast is outside the try, so a valid non-null value that is not a Color
				// still throws here.
				this.SetText(EmbeddableColorPickerUIElement.GetColorName((Color)this.ControlEditor.Value));
			}

			// if the editor's text is empty, the color is either
			// set to the default color, or an empty color.
			if (this.ControlEditor.CurrentEditText.Length == 0)
			{
				// An empty edit string is turned back into a value at once: Color.Empty when
				// AllowEmpty is true, otherwise DefaultColor. Assigning Value here can run this
				// handler again.
				this.ControlEditor.Value = this.AllowEmpty ? Color.Empty : this.DefaultColor ;
				if (this.UIElement != null)
					this.UIElement.DirtyChildElements(true);
			
			}
			base.OnTextChanged(EventArgs.Empty);
			this.Modified = true;
			// lastValidColor guards the notifications, so ValueChanged and the four color events
			// fire only when the committed color actually differs, not on every keystroke that
			// leaves it the same.
			if (this.lastValidColor != this.colorValue)
			{
				this.FireValueChanged(args);		
				this.OnAllColorChanged();
				// Updated after the events fire, so a handler that reads the control still sees
				// the change as pending against the old lastValidColor.
				this.lastValidColor = this.colorValue;
			}
		}


		/// <summary>
		/// Returns false for anything that is not a Color, including null, and leaves the value
		/// untouched.
		/// </summary>
		internal override bool InternalSetValue(object newVal)
		{
			// check type
			if (!(newVal is System.Drawing.Color ))
				return false;

			Color val = (Color) newVal;
			
			// In edit mode the value goes through the editor so the text box and the value stay in
			// step; otherwise only the field is written.
			if (this.IsInEditMode)
			{
				this.ControlEditor.Value = val;
			}
			else
			{
				this.colorValue = val;
			}

			return true;
		}

		internal override bool InternalGetValue(out object val)
		{
			if (this.IsInEditMode)
			{
				val = this.ControlEditor.Value;
			}
			else
			{
				val = this.colorValue;
			}

			return true;
		}

		/// <summary>
		/// Called when all color have changed.
		/// </summary>
		private void OnAllColorChanged()
		{
			EventArgs e = new EventArgs();
			this.OnColorChanged( this, e );
			this.OnColorHtmlChanged( this, e );
			this.OnColorOleChanged( this, e );
			this.OnColorWin32Changed( this, e );
		}

		/// <summary>
		/// Fires the ColorChanged event.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		protected void OnColorChanged( object sender, EventArgs e )
		{
			if (this.ColorChanged != null)
				this.ColorChanged(this, e);
		}

		/// <summary>
		/// Fires the ColorHtmlChanged event.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		protected void OnColorHtmlChanged( object sender, EventArgs e )
		{
			if (this.ColorHtmlChanged != null)
				this.ColorHtmlChanged(this, e);
		}

		/// <summary>
		/// Fires the ColorOleChanged event.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		protected void OnColorOleChanged( object sender, EventArgs e )
		{
			if (this.ColorOleChanged != null)
				this.ColorOleChanged(this, e);
		}
		
		/// <summary>
		/// Fires the ColorWin32Changed event.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="e"></param>
		protected void OnColorWin32Changed( object sender, EventArgs e )
		{
			if (this.ColorWin32Changed != null)
				this.ColorWin32Changed(this, e);
		}


		private System.Drawing.Color colorValue = System.Drawing.SystemColors.Control;
		private System.Drawing.Color defaultColorValue = System.Drawing.SystemColors.Control;
		private bool allowEmpty = true;
		private Color lastValidColor = System.Drawing.SystemColors.Control;

		/// <summary>
		/// Gets/sets the color of the UltraColorPicker.
		/// </summary>
		[ LocalizedCategory("LC_Behavior"),
		LocalizedDescription("LD_UltraColorPicker_P_Color"),
		Bindable(true) ]
		public Color Color 
			
		{ 
			get 
			{  
				// An empty colorValue is reported as DefaultColor while AllowEmpty is false, so
				// callers never see Color.Empty in that state even though the field may hold it.
				if ( this.colorValue == Color.Empty && this.AllowEmpty == false)
					return this.DefaultColor ;
				else
					return this.colorValue;
			}
			set 
			{ 
				Color toUse = value;
				// Same rule as the getter: with AllowEmpty off, Color.Empty is stored as
				// DefaultColor.
				if ( value == Color.Empty && this.AllowEmpty == false)
					toUse = this.DefaultColor ;

				// Outside edit mode the field is the source of truth and events are raised here;
				// in edit mode the editor holds the value and its own change path drives
				// OnValueChanged.
				if (! this.ColorPickerEditor.IsInEditMode  )
				{
					this.colorValue = toUse;
					this.Modified = false;

					// These events fire on every set outside edit mode, even when the color is
					// unchanged, unlike the Text setter and OnValueChanged.
					this.OnTextChanged(EventArgs.Empty);

					this.FireValueChanged(EventArgs.Empty);		
					this.OnAllColorChanged();
				}
				else
				{
					this.ColorPickerEditor.Color = toUse;
				}

				this.ControlUIElement.DirtyChildElements(true);
				
			}
		}

		/// <summary>
		/// Gets/sets the color value as an Ole color value.
		/// </summary>
		[EditorBrowsableAttribute(EditorBrowsableState.Advanced), 
		 Browsable(false),
		 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden),
		 Bindable(true)
		]
		public int ColorOle
		{
			// All three conversions go through the Color property, so the AllowEmpty/DefaultColor
			// rule applies to them too.
			get { return ColorTranslator.ToOle(this.Color); }
			// FromOle maps OLE system color indexes to system colors, so a set followed by a get
			// need not return the same int.
			set { this.Color = ColorTranslator.FromOle(value); }
		}
		
		/// <summary>
		/// Gets/sets the color value as an Html color value.
		/// </summary>
		[EditorBrowsableAttribute(EditorBrowsableState.Advanced), 
		 Browsable(false),
		 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden),
		 Bindable(true)
		]
		public string ColorHtml
		{
			get { return System.Drawing.ColorTranslator.ToHtml(this.Color); }
			// ColorTranslator.FromHtml throws on text it cannot parse, and the color stays
			// unchanged.
			set { this.Color = System.Drawing.ColorTranslator.FromHtml(value); }
		}
		/// <summary>
		/// Gets/sets the color value as an Win32 color value.
		/// </summary>
		[ EditorBrowsableAttribute(EditorBrowsableState.Advanced), 
		 Browsable(false),
		 DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden),
		 Bindable(true) ]
		public int ColorWin32
		{
			get { return System.Drawing.ColorTranslator.ToWin32(this.Color); }
			// Win32 values have no alpha, so any alpha from the source is lost on a round trip.
			set { this.Color = System.Drawing.ColorTranslator.FromWin32(value); }
		}


		/// <summary>
		/// Gets/sets the default color.
		/// </summary>
		[LocalizedCategory("LC_Behavior"),
		LocalizedDescription("LD_UltraColorPicker_P_DefaultColor")]
		public Color DefaultColor
		{
			get
			{
                // DefaultColor and AllowEmpty each live in a field outside edit mode and in the
                // editor during it; the getters and setters pick the side that is current.
                return this.ColorPickerEditor.IsInEditMode == false ? this.defaultColorValue : this.ColorPickerEditor.DefaultColor;
			}
			set 
			{
				if (! this.ColorPickerEditor.IsInEditMode  )
				{
					this.defaultColorValue = value;
				}
				else
				{
					this.ColorPickerEditor.DefaultColor = value;
				}

				this.ControlUIElement.DirtyChildElements(true);
			}
		}

		/// <summary>
		/// Gets/sets the AllowEmpty property.
		/// </summary>
		[LocalizedCategory("LC_Behavior"),
		LocalizedDescription("LD_UltraColorPicker_P_AllowEmpty")]
		public bool AllowEmpty
		{
			get
			{
				return this.ColorPickerEditor.IsInEditMode == false ? this.allowEmpty : this.ColorPickerEditor.AllowEmpty;
			}
			set 
			{
				if (! this.ColorPickerEditor.IsInEditMode  )
				{
					this.allowEmpty = value;
				}
				else
				{
					this.ColorPickerEditor.AllowEmpty = value;
				}

				this.ControlUIElement.DirtyChildElements(true);
			}
		}

		/// <summary>
		/// Gets or sets the custom colors.
		/// </summary>		
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden),
			Browsable( false )]
		public CustomColor[] CustomColors
		{
			get { return this.ColorPickerEditor.CustomColors; }
			set { this.ColorPickerEditor.CustomColors = value; }
		}


		/// <summary>
		/// Returns the UIElement of the control.
		/// </summary>
		[
			LocalizedCategory("LC_Misc"),
			LocalizedDescription("LD_UltraTextEditor_P_UIElement"),
			Browsable( false ),
        ]
		public UIElement UIElement
		{
			get
			{
				return this.ControlUIElement;
			}
		}


		/// <summary>
		/// Gets or sets the text of the UltraColorPicker.
		/// </summary>
		public override string Text
		{
			get
			{
				// While entering edit mode the editor text may not be set up yet, so the stored
				// color name is used until entry finishes.
				if ( this.ControlEditor.IsInEditMode && ! this.ControlEditor.IsEnteringEditMode)
				{
					string editString = this.ControlEditor.CurrentEditText;
							
					// Update the value if we are in edit mode
					// This is because the text might be out of synch, and the check below
					// may throw the textbox out of synch with the value.
					this.SetText(editString);

					return editString;
				}
				else
				{
					// Outside edit mode this is Color.Name, so an unnamed color gives its
					// hexadecimal ARGB name.
					return this.colorValue.Name;
				}
			}
			set
			{
				if ( this.ControlEditor.IsInEditMode && ! this.ControlEditor.IsEnteringEditMode)
				{
					this.ControlEditor.Value = value;
				}
				else
				{
					// Text outside edit mode is parsed into a color, with DefaultColor and
					// AllowEmpty passed in to settle empty or unreadable input.
					System.Drawing.Color newVal = ColorPickerEditor.ColorFromString(value, this.DefaultColor, this.AllowEmpty);
					
					// Events fire only when the parsed color differs from the stored one.
					if ( this.colorValue != newVal )
					{
						this.colorValue = newVal;
						this.Modified = false;

						this.OnTextChanged(EventArgs.Empty);

						this.FireValueChanged(EventArgs.Empty);		
						this.OnAllColorChanged();

						if (this.UIElement != null)
							this.UIElement.DirtyChildElements(true);
					}
				}
			}
		}

		[EditorBrowsableAttribute(EditorBrowsableState.Never), 
         DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), 
         Browsable(false), 
		 Obsolete("This property is no longer supported and will be removed in a future version of control.", false)
        ]
		public override DropDownStyle DropDownStyle
		{
			get
			{
				return DropDownStyle.Default;
			}
			set
			{
      			// Setting this property has no effect; the getter always returns
      			// DropDownStyle.Default.
      			return ;
			}
		}

		/// <summary>
		/// Initializes the editor with information from the owner.
		/// </summary>
		/// <param name="sender"></param>
		/// <param name="args"></param>
		protected override void OnAfterEnterEditMode( object sender, EventArgs args )
		{
			base.OnAfterEnterEditMode( sender, args );

			// Settings are pushed from the fields into the editor before Color is set, so the
			// editor applies the current AllowEmpty and DefaultColor when it takes the color.
			this.ColorPickerEditor.AllowEmpty = this.allowEmpty;
			this.ColorPickerEditor.DefaultColor = this.defaultColorValue;
			// An empty stored color with AllowEmpty off is shown as the default color, matching
			// what the Color getter returns.
			if ( this.colorValue == Color.Empty && this.AllowEmpty == false)
				this.ColorPickerEditor.Color = this.defaultColorValue;
			else
				this.ColorPickerEditor.Color = this.colorValue ;		

			// Seeds the change guard in OnValueChanged with the color shown on entry, so entering
			// edit mode alone raises no color events.
			this.lastValidColor = this.ColorPickerEditor.Color; 
		}

		/// <summary>
		/// The ColorPickerEditor for which the properties are to be set.
		/// </summary>
		private ColorPickerEditor ColorPickerEditor
		{
			get { return this.ControlEditor as ColorPickerEditor; }
		}
		#region Serialization Code

		/// <summary>
		/// Serializes the specified property ever any property on the object has been changed.
		/// Used for serializing objects.
		/// </summary>
		[EditorBrowsableAttribute(EditorBrowsableState.Advanced)]
		protected bool ShouldSerializeColor( )
		{
			if (this.ColorPickerEditor.IsInEditMode)
			{
				return this.ColorPickerEditor.ShouldSerializeColor();		
			}
			else
			{
				// Outside edit mode, Color is serialized only when it differs from DefaultColor,
				// so setting them equal drops Color from designer output.
				return this.colorValue != this.defaultColorValue;
			}
		}
		/// <summary>
		/// Serializes the specified property ever any property on the DefaultColor has been changed.
		/// Used for serializing objects.
		/// </summary>
		[EditorBrowsableAttribute(EditorBrowsableState.Advanced)]
		protected bool ShouldSerializeDefaultColor()
		{
			if (this.ColorPickerEditor.IsInEditMode)
			{
				return this.ColorPickerEditor.ShouldSerializeDefaultColor();
			}
			else
			{
				// SystemColors.Control is the built-in default used by the field initialisers and
				// ResetDefaultColor; keep them matching.
				return this.defaultColorValue != System.Drawing.SystemColors.Control;
			}
		}

		/// <summary>
		/// Resets the Color to its default values.
		/// This function is used by objects that might need to reset a property
		/// when its deserialized (ox: control array items)
		/// </summary>
		[EditorBrowsableAttribute(EditorBrowsableState.Advanced)]
		public void ResetColor( )
		{
			if (this.ColorPickerEditor.IsInEditMode)
			{
				this.ColorPickerEditor.ResetColor();		
			}
			else
			{
				// Reset sets the field directly and raises no change events.
				this.colorValue = this.defaultColorValue;
			}

			this.ControlUIElement.DirtyChildElements(true);
		}
		/// <summary>
		/// Resets the DefaultColor to its default values.
		/// This function is used by objects that might need to reset a property
		/// when its deserialized (ox: control array items)
		/// </summary>
		[EditorBrowsableAttribute(EditorBrowsableState.Advanced)]
		public void ResetDefaultColor()
		{
			if (this.ColorPickerEditor.IsInEditMode)
			{
				this.ColorPickerEditor.ResetDefaultColor();
			}
			else
			{
				this.defaultColorValue = System.Drawing.SystemColors.Control;
			}

			this.ControlUIElement.DirtyChildElements(true);
		}
		/// <summary>
		/// Serializes the specified property ever any property on the AllowEmpty has been changed.
		/// Used for serializing objects.
		/// </summary>
		[EditorBrowsableAttribute(EditorBrowsableState.Advanced)]
		protected bool ShouldSerializeAllowEmpty( )
		{
			// Must match the initial value of allowEmpty and ResetAllowEmpty.
			bool defaultValue = true;
			// Reads the field even in edit mode, where the editor's AllowEmpty may differ from it.
			return ( this.allowEmpty != defaultValue ) ;
		}

		/// <summary>
		/// Resets the AllowEmpty to its default values.
		/// This function is used by objects that might need to reset a property
		/// when its deserialized (ox: control array items)
		/// </summary>
		[EditorBrowsableAttribute(EditorBrowsableState.Advanced)]
		public void ResetAllowEmpty()
		{
			// Sets only the field; an editor in edit mode keeps its own AllowEmpty until the next
			// entry.
			this.allowEmpty = ( true );
			this.ControlUIElement.DirtyChildElements(true);
		}
		#endregion
	}
}
