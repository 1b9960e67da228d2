using System;
using System.ComponentModel;
using System.Globalization;

namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// Designer editor of the combo editor's MRU list; the plain collection editor of object arrays.
	/// </summary>
	public class MRUListUIEditor : System.ComponentModel.Design.ArrayEditor
	{
		public MRUListUIEditor() : base( typeof(object[]) ) { }
	}

	/// <summary>
	/// Shows the MRU list in the property grid as its item count.
	/// </summary>
	public class MRUListTypeConverter : ArrayConverter
	{
		public override object ConvertTo( ITypeDescriptorContext context, CultureInfo culture, object value, Type destinationType )
		{
			object[] list = value as object[];
			if ( destinationType == typeof(string) && list != null )
				return "(" + list.Length.ToString( culture ) + ")";
			return base.ConvertTo( context, culture, value, destinationType );
		}
	}
}
