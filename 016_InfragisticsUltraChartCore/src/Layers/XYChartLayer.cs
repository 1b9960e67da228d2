namespace Infragistics.UltraChart.Core.Layers
{
	using Infragistics.UltraChart.Resources;

	/// <summary>
	/// Base class for charts plotted against an X and a Y axis.
	/// </summary>
	public class XYChartLayer : ChartLayer
	{
		/// <summary>
		/// Shared base for layers plotted against both an X and a Y axis; it adds no behaviour of
		/// its own.
		/// </summary>
		public XYChartLayer(IChartComponent component, ChartCore core) : base(component, core){ }
	}
}
