/*
 * Description attribute whose constructor argument is a resource key; the first read of
 * Description swaps it for the string SR returns.
 */
using System;
using System.ComponentModel;

namespace Infragistics.UltraChart.Core {

	// ** Attributes **
	// Sealed attribute class that uses String resource for its Description.
	[AttributeUsage(AttributeTargets.All, AllowMultiple=false, Inherited=true)]
	internal sealed class LocalizedDescriptionAttribute : DescriptionAttribute {
		private bool loaded = false;

		public LocalizedDescriptionAttribute(string description) : base(description) {
		}

		public override string Description {
			get {
				if (!loaded) {
					// Set before the lookup, so SR is queried only once per instance.
					loaded = true;
					DescriptionValue = SR.GetString(base.Description);
				}
				return base.Description;
			}
		}
	}

}
