using System;
using System.ComponentModel;
using System.Globalization;
using System.Resources;

namespace Infragistics.Win.UltraWinChart
{
	/// <summary>
	/// Lazily created loader for the localized strings embedded in this assembly.
	/// </summary>
	internal sealed class SR
	{
		private ResourceManager resources = null;
		private static SR loader = null;

		private SR()
		{
			string baseName = "Infragistics.Win.UltraWinChart.Strings";
			// The base name must match the embedded resource name, or every lookup throws
			// MissingManifestResourceException.
			resources = new ResourceManager(baseName, this.GetType().Assembly);
		}

		private static SR GetLoader()
		{
			// Double-checked lock so that only one ResourceManager is created, even when several
			// threads call this at once.
			if(loader == null)
			{
				lock(typeof(SR))
				{
					if(loader == null)
						loader = new SR();
				}
			}
			return loader;
		}

		public static string GetString(string name)
		{
			return GetString((CultureInfo)null, name);
		}

		public static string GetString(string name, params object[] args)
		{
			return GetString((CultureInfo)null, name, args);
		}

		public static string GetString(CultureInfo culture, string name)
		{
			return GetString(culture, name, (object[])null);
		}

		/// <summary>
		/// A null culture uses the current UI culture; arguments are applied with string.Format
		/// only when some are passed.
		/// </summary>
		public static string GetString(CultureInfo culture, string name, params object[] args)
		{
			SR sr = GetLoader();
			if(sr == null)
				return null;

			string value = sr.resources.GetString(name, culture);
			if(args != null && args.Length > 0)
				value = string.Format(value, args);

			return value;
		}
	}

	[AttributeUsage(AttributeTargets.Assembly | AttributeTargets.Module | AttributeTargets.Class |
		AttributeTargets.Struct | AttributeTargets.Enum | AttributeTargets.Constructor |
		AttributeTargets.Method | AttributeTargets.Property | AttributeTargets.Field |
		AttributeTargets.Event | AttributeTargets.Interface | AttributeTargets.Parameter |
		AttributeTargets.Delegate | AttributeTargets.ReturnValue, AllowMultiple = false, Inherited = true)]
	internal sealed class LocalizedCategoryAttribute : CategoryAttribute
	{
		public LocalizedCategoryAttribute(string category) : base(category)
		{
		}

		/// <summary>
		/// The category text passed in is a resource key, and the displayed name is the localized
		/// string for it.
		/// </summary>
		protected override string GetLocalizedString(string value)
		{
			return SR.GetString(value);
		}
	}

	[AttributeUsage(AttributeTargets.Assembly | AttributeTargets.Module | AttributeTargets.Class |
		AttributeTargets.Struct | AttributeTargets.Enum | AttributeTargets.Constructor |
		AttributeTargets.Method | AttributeTargets.Property | AttributeTargets.Field |
		AttributeTargets.Event | AttributeTargets.Interface | AttributeTargets.Parameter |
		AttributeTargets.Delegate | AttributeTargets.ReturnValue, AllowMultiple = false, Inherited = true)]
	internal sealed class LocalizedDescriptionAttribute : DescriptionAttribute
	{
		private bool loaded = false;

		public LocalizedDescriptionAttribute(string description) : base(description)
		{
		}

		/// <summary>
		/// The description is looked up once on first read and cached in DescriptionValue; the text
		/// passed in is the resource key.
		/// </summary>
		public override string Description
		{
			get
			{
				if(!loaded)
				{
					loaded = true;
					this.DescriptionValue = SR.GetString(base.Description);
				}
				return base.Description;
			}
		}
	}
}
