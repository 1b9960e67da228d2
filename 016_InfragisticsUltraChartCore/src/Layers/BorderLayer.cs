namespace Infragistics.UltraChart.Core.Layers
{
	using Infragistics.UltraChart.Core.Primitives;
	using Infragistics.UltraChart.Resources;
	using Infragistics.UltraChart.Resources.Appearance;
	using Infragistics.UltraChart.Shared.Styles;

	/// <summary>
	/// The BorderLayer class is responsible for rendering and storing information about the border.
	/// </summary>
	public class BorderLayer : Layer
	{
		public BorderLayer ( IChartComponent component, ChartCore core) : base(component, core){ }
	
		/// <summary>
		/// Retreives a specific child of type ChartAppearance
		/// </summary>
		/// <returns>The child associated with this layer</returns>
		public override ChartAppearance GetAppearance( )
		{
			return component.GetChartAppearance( ChartAppearanceTypes.Border );
		}


		/// <summary>
		/// Fills the scene graph with the border appearance.
		/// </summary>
		/// <param name="scene">Scene to fill</param>
		public override void FillSceneGraph( SceneGraph scene )
		{
			base.FillSceneGraph(scene);

			BorderAppearance ca = ( BorderAppearance )GetAppearance( );
			// A zero or negative thickness means no border, so nothing is added to the scene.
			if ( ca.Thickness <= 0 )
				return;
			// A single box covering the full outer bounds and drawn in the border colour,
			// thickness and dash style.
			Box b = new Box( outerBounds );
			b.drawColor = ca.Color;
			b.drawThickness = ca.Thickness;
			b.lineStyle = new LineStyle();
			b.lineStyle.DrawStyle = ca.DrawStyle;
			scene.Add( b );
		}
	}
}
