namespace Infragistics.UltraChart.Core.Layers
{
	using Infragistics.UltraChart.Core.Primitives;
	using Infragistics.UltraChart.Resources;
	
	/// <summary>
	/// Crosshairs are used to show the intersection of the value for both axes on a XY Based chart.
	/// </summary>
	public class CrossHairLayer : ChartLayer
	{
		/// <summary>
		/// Crosshair position in pixels; both default to 100 until they are set from outside.
		/// </summary>
		public int hairx = 100;
		public int hairy = 100;
		public CrossHairLayer(IChartComponent component, ChartCore core) :  base(component, core){ }
		
		/// <summary>
		/// Creates the crosshair.
		/// </summary>
		/// <param name="scene">Scene to fill</param>
		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph(scene);
			// The horizontal line ends at the X coordinate innerBounds.Width, not at the right
			// edge, so it falls short when innerBounds.X is greater than zero.
			Line l1 = new Line(new System.Drawing.Point(innerBounds.X, hairy), new System.Drawing.Point(innerBounds.Width, hairy));
			// The vertical line ends at the Y coordinate innerBounds.Height, not at the bottom
			// edge.
			Line l2 = new Line(new System.Drawing.Point(hairx, innerBounds.Y), new System.Drawing.Point(hairx, innerBounds.Height));
			scene.Add(l1);
			scene.Add(l2);
		}
	}
}
