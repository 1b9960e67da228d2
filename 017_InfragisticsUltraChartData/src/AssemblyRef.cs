/*
 * Holds a single string constant, BaseResourceName, for shared use.
 */
namespace Infragistics.UltraChart.Data
{
	internal class AssemblyRef
	{
		public const string BaseResourceName = "Infragistics.UltraChart.Data.Strings";
	}

}
