using System;
using System.ComponentModel;
using System.ComponentModel.Design;

namespace Infragistics.UltraChart.Core {

	// ** Attributes **
	// Sealed attribute class that uses String resource for its category..
	[AttributeUsage(AttributeTargets.All, AllowMultiple=false, Inherited=true)]
	internal sealed class LocalizedCategoryAttribute : CategoryAttribute {
		public LocalizedCategoryAttribute(string category) : base(category) {
		}

		/// <summary>
		/// The constructor argument is used as a resource key; its looked-up text is what designers
		/// show as the category.
		/// </summary>
		protected override String GetLocalizedString(String value) {
			return SR.GetString(value);		}
	}

}
