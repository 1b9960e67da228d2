namespace Infragistics.UltraChart.Render
{
	/// <summary>
	/// Summary description for PrinterWriter.
	/// </summary>
	public class PrinterWriter : ChartWriter
	{
		/// <summary>
		/// Initializes a new instance of the <see cref="PrinterWriter"/> class.
		/// This class does nothing.
		/// </summary>
		public PrinterWriter()
		{
		}
	}
}
