using System;
using System.ComponentModel;

namespace Infragistics.Win.UltraWinChart.WinChartHelper.Shared
{
	/// <summary>The licence a chart was granted; carries the key it was granted with.</summary>
	public class UltraLicense : License
	{
		private string key;
		public UltraLicense(string key) { this.key = key; }
		public override string LicenseKey { get { return key; } }
		public override void Dispose() { key = null; }
	}

	/// <summary>A component that keeps the licence it was granted.</summary>
	public interface IUltraLicensedComponent
	{
		UltraLicense License { get; }
	}

	/// <summary>Names the product a licensed component belongs to.</summary>
	[AttributeUsage(AttributeTargets.Class, Inherited = false)]
	public sealed class UltraWinChartLicenseAttribute : Attribute
	{
		private string productName;
		public UltraWinChartLicenseAttribute(string productName) { this.productName = productName; }
		public string ProductName { get { return productName; } }
	}

	/// <summary>
	/// Grants a licence only at run time, for a key saved in the licence context (the licences
	/// compiled into the application). The program ships none, so LicenseManager.Validate throws a
	/// LicenseException.
	/// </summary>
	public class UltraLicenseProvider : LicenseProvider
	{
		public override License GetLicense(LicenseContext context, Type type, object instance, bool allowExceptions)
		{
			// Run time only, and only for a key that the licence context holds as saved for the type
			// (a program's compiled licences); a design-time request is refused, as nothing here
			// licenses the components.
			string key = context == null || context.UsageMode != LicenseUsageMode.Runtime ? null : context.GetSavedLicenseKey(type, null);
			if (!string.IsNullOrEmpty(key))
				return new UltraLicense(key);
			if (allowExceptions)
				throw new LicenseException(type, instance, "No valid licence for " + type.FullName + ".");
			return null;
		}
	}

	/// <summary>Designer "About" entry; it opens nothing.</summary>
	public class AboutDialogEditor : System.Drawing.Design.UITypeEditor { }
}

namespace Infragistics.Win.UltraWinChart.WinChartHelper
{
	/// <summary>Design-time designer of the chart control: the plain control designer.</summary>
	public class UltraWinChartDesigner : System.Windows.Forms.Design.ControlDesigner { }
}

namespace Infragistics.UltraChart.Caching { }
