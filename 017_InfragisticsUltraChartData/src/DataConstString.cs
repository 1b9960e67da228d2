/*
 * Static settable label and error strings; private constructor prevents creating instances.
 */
namespace Infragistics.UltraChart.Data
{
	public class DataConstString
	{
		private DataConstString()
		{
		}
		public static string DemoRowLabel = "";
		public static string DemoColLabel = "";
		public static string DataExcpText = "";
	}

}
