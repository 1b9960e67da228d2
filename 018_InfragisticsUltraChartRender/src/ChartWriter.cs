namespace Infragistics.UltraChart.Render
{
	/// <summary>
	/// Abstract base class for a chart writer.  This class
	/// serves as the object responsible for file IO of a 
	/// rendered chart image into any supported output
	/// format.
	/// </summary>
	public abstract class ChartWriter
	{
		/// <summary>
		/// Initializes a new instance of the <see cref="ChartWriter"/> class.
		///	This object cannot be instaniated.
		/// </summary>
		public ChartWriter()
		{
		}

	}
}
