/*
 * A numeric editor that holds an int, double or decimal chosen by NumericType. Every incoming
 * value and bound goes through ToNumber, which converts it to DataType, parsing strings with the
 * base class's TryParse. The InternalValue setter is the common entry for Value and for the base
 * class. It treats null, DBNull and blank text as clearing, checks the range, stores the number,
 * raises ValueChanged and refreshes the display. NumericEditorOwner reports the same DataType to
 * the masked editor, so parsing follows NumericType.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.IO;
using Infragistics.Shared;
using Infragistics.Win;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// The kind of number an UltraNumericEditor holds.
	/// </summary>
	public enum NumericType
	{
		Integer,
		Double,
		Decimal
	}

	/// <summary>
	/// An editor of a whole or decimal number (Int32, Double or Decimal after NumericType), kept within
	/// MinValue..MaxValue.
	/// </summary>
	[LicenseProvider(typeof(UltraLicenseProvider))]
	[UltraLicense("UltraNumericEditor")]
	[ToolboxItem(true)]
	[DefaultProperty("Value")]
	[DefaultEvent("ValueChanged")]
	[Designer(typeof(UltraNumericEditorDesigner))]
	public class UltraNumericEditor : UltraNumericEditorBase, IUltraLicensedComponent
	{
		#region Members

		private UltraLicense license = null;
		private NumericType numericType = NumericType.Integer;
		/// <summary>
		/// The NumericType setter treats these exact int extremes as unset bounds and widens them.
		/// </summary>
		private object minValue = int.MinValue;
		private object maxValue = int.MaxValue;
		/// <summary>
		/// Clearing only sets this flag, so editorValue keeps the last number while the value reads
		/// as null.
		/// </summary>
		private bool valueIsNull = false;

		#endregion // Members

		#region Constructor

		public UltraNumericEditor() : base()
		{
			// As with the other editors, only a missing licence file is tolerated.
			try
			{
				this.license = LicenseManager.Validate( typeof(UltraNumericEditor), this ) as UltraLicense;
			}
			catch ( FileNotFoundException )
			{
			}
		}

		#endregion // Constructor

		#region Properties

		/// <summary>The kind of number held; changing it converts the value and the bounds.</summary>
		[LocalizedCategory("LC_Data")]
		public NumericType NumericType
		{
			get { return this.numericType; }
			set
			{
				if ( this.numericType == value )
					return;

				this.numericType = value;
				if ( value != NumericType.Integer )
				{
					// Only bounds still at the int extremes are widened. With Double, int.MinValue
					// becomes double.MinValue, while a custom bound of -5 stays and is converted
					// to -5.0 below.
					if ( object.Equals( this.minValue, int.MinValue ) ) this.minValue = value == NumericType.Double ? (object)double.MinValue : decimal.MinValue;
					if ( object.Equals( this.maxValue, int.MaxValue ) ) this.maxValue = value == NumericType.Double ? (object)double.MaxValue : decimal.MaxValue;
				}
				// All three values are converted to the new type. For example, a value of 3
				// becomes 3.0 under Double.
				this.minValue = this.ToNumber( this.minValue );
				this.maxValue = this.ToNumber( this.maxValue );
				this.editorValue = this.ToNumber( this.editorValue );
				this.NotifyPropChange( PropertyID.NumericType );
				this.ShowValue();
			}
		}

		/// <summary>The value, a number of the NumericType (null when cleared).</summary>
		[LocalizedCategory("LC_Data")]
		[Bindable(true)]
		public object Value
		{
			// The value is converted on each read because OnValueChanged can store the masked
			// editor's value in editorValue as is.
			get { return this.valueIsNull ? null : this.ToNumber( this.editorValue ); }
			set { this.InternalValue = value; }
		}

		[LocalizedCategory("LC_Behavior")]
		public object MinValue
		{
			get { return this.minValue; }
			set { this.minValue = this.ToNumber( value ); this.NotifyPropChange( PropertyID.MinValue ); }
		}

		[LocalizedCategory("LC_Behavior")]
		public object MaxValue
		{
			get { return this.maxValue; }
			set { this.maxValue = this.ToNumber( value ); this.NotifyPropChange( PropertyID.MaxValue ); }
		}

		#endregion // Properties

		#region Overrides

		protected internal override NumericEditorOwnerBase Owner
		{
			get
			{
				if ( this.embeddableOwner == null )
					this.CreateEmbeddableEditorOwner();
				return this.embeddableOwner;
			}
		}

		protected internal override void CreateEmbeddableEditorOwner()
		{
			this.embeddableOwner = new NumericEditorOwner( this );
		}

		protected internal override object InternalValue
		{
			get { return this.Value; }
			set
			{
				// Whitespace-only text counts as clearing. Clearing an already cleared value
				// returns without raising an event.
				if ( value == null || value is DBNull || ( value is string && ( (string)value ).Trim().Length == 0 ) )
				{
					if ( this.valueIsNull )
						return;
					this.valueIsNull = true;
					this.FireValueChanged( EventArgs.Empty );
					this.ShowValue();
					return;
				}

				// Strings are parsed through TryParse in FormatProvider's culture and throw
				// FormatException when they are no number.
				object number = value is string ? this.ParseText( (string)value ) : this.ToNumber( value );
				// Equal numbers are skipped only when the value is not cleared, so setting 0 on a
				// cleared control still applies and raises ValueChanged.
				if ( !this.valueIsNull && object.Equals( number, this.Value ) )
					return;

				// The range check comes before any state changes, so an out-of-range number throws
				// and leaves the old value in place.
				if ( !this.IsValueWithinMinMaxRange( number ) )
					throw new System.Exception( SR.GetString( "LE_V2_Exception_4" ) );

				this.valueIsNull = false;
				this.editorValue = number;
				this.FireValueChanged( EventArgs.Empty );
				this.ShowValue();
				this.NotifyPropChange( PropertyID.Value );
			}
		}

		protected internal override object InternalMinValue { get { return this.minValue; } }
		protected internal override object InternalMaxValue { get { return this.maxValue; } }

		protected override void OnValueChanged( object sender, EventArgs args )
		{
			// A non-null value from the masked editor ends the cleared state before the base
			// copies it into editorValue and raises ValueChanged.
			if ( this.Editor.Value != null )
				this.valueIsNull = false;
			base.OnValueChanged( sender, args );
		}

		#endregion // Overrides

		#region Helpers

		internal Type DataType
		{
			get
			{
				switch ( this.numericType )
				{
					case NumericType.Double: return typeof(double);
					case NumericType.Decimal: return typeof(decimal);
					// Integer and any unlisted value map to int.
					default: return typeof(int);
				}
			}
		}

		private object ToNumber( object value )
		{
			if ( value == null || value is DBNull )
				return null;
			if ( value is string )
				return this.ParseText( (string)value );
			// The conversion uses the invariant culture. Converting the double 2.5 to Integer
			// rounds half to even and gives 2.
			return Convert.ChangeType( value, this.DataType, CultureInfo.InvariantCulture );
		}

		private object ParseText( string text )
		{
			object number;
			// TryParse succeeds with null for blank text, so ParseText returns null in that case
			// instead of throwing.
			if ( !this.TryParse( text, out number ) )
				throw new FormatException( text );
			return number;
		}

		#endregion // Helpers

		#region IUltraLicensedComponent

		UltraLicense IUltraLicensedComponent.License { get { return this.license; } }

		#endregion // IUltraLicensedComponent
	}

	/// <summary>Owner of the numeric editor's masked editor: the data type follows NumericType.</summary>
	public class NumericEditorOwner : NumericEditorOwnerBase
	{
		public NumericEditorOwner( UltraNumericEditor control ) : base( control ) { }

		public override Type GetDataType( object ownerContext )
		{
			// The cast holds because the constructor only accepts an UltraNumericEditor.
			return ( (UltraNumericEditor)this.control ).DataType;
		}
	}
}
