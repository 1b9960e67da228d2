using System;
using System.Globalization;
using System.Resources;

namespace Infragistics.Win.UltraWinEditors
{
	// Facade for the editors' string resources (Strings.resx), read through a ResourceManager.
	internal sealed class SR
	{
		private static readonly ResourceManager resources =
			new ResourceManager("Infragistics.Win.UltraWinEditors.Strings", typeof(SR).Assembly);

		private SR() { }

		// A missing key gives null.
		public static string GetString(string name)
		{
			return resources.GetString(name, CultureInfo.CurrentUICulture);
		}

		public static string GetString(string name, params object[] args)
		{
			string txt = GetString(name);
			return (txt != null && args != null && args.Length > 0) ? string.Format(txt, args) : txt;
		}
	}

	// Description read from the string resources; the key itself when the resources lack it.
	[AttributeUsage(AttributeTargets.All, AllowMultiple = false, Inherited = true)]
	internal sealed class LocalizedDescriptionAttribute : System.ComponentModel.DescriptionAttribute
	{
		private bool loaded = false;

		public LocalizedDescriptionAttribute(string description) : base(description) { }

		public override string Description
		{
			get
			{
				if (!loaded)
				{
					loaded = true;
					DescriptionValue = SR.GetString(base.Description) ?? base.Description;
				}
				return base.Description;
			}
		}
	}

	// Category read from the string resources.
	[AttributeUsage(AttributeTargets.All, AllowMultiple = false, Inherited = true)]
	internal sealed class LocalizedCategoryAttribute : System.ComponentModel.CategoryAttribute
	{
		public LocalizedCategoryAttribute(string category) : base(category) { }

		protected override string GetLocalizedString(string value)
		{
			return SR.GetString(value) ?? value;
		}
	}
}
