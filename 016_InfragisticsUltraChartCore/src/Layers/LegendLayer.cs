namespace Infragistics.UltraChart.Core.Layers
{
	using System.Drawing;
	
	using Infragistics.UltraChart.Core.ColorModel;
	using Infragistics.UltraChart.Core.Primitives;
	using Infragistics.UltraChart.Data;
	using Infragistics.UltraChart.Resources;
	using Infragistics.UltraChart.Resources.Appearance;
	using Infragistics.UltraChart.Shared.Styles;


	/// <summary>
	/// This is the base class for all parts of the chart that belong to a legend.
	/// </summary>  
	public class LegendLayer : ChartLayer
	{
		public LegendLayer (IChartComponent component, ChartCore core) : base(component, core){ }

		/// <summary>
		/// The chart this legend describes; it stays null until SetChart is called.
		/// </summary>
		protected ChartLayer chart = null;			// chart associated with this legend
		/// <summary>
		/// Pixels of padding between the outer draw rectangle and the inner area where content is
		/// placed.
		/// </summary>
		protected int boundsBuffer = 5;
		protected int iconBuffer = 8;


		/// <summary>
		/// Retreives a specific child of type ChartAppearance
		/// </summary>
		/// <returns>The child associated with this layer</returns>
		public override ChartAppearance GetAppearance()
		{
			return component.GetChartAppearance( ChartAppearanceTypes.Legend );
		}


		/// <summary>
		/// Assigns the chart that owns this legend 
		/// </summary>
		public void SetChart(ChartLayer chart)
		{
			this.chart = chart;
		}


		/// <summary>
		/// Sets the data for the chart.
		/// </summary>
		/// <param name="data">Specifies a set of data </param>
		public override void SetData(IChartData data)
		{
			// Only the data is stored here; the base class's handling of SetData is not called.
			this.data = data;
		}


		/// <summary>
		/// Sets the outer bounds of the legend.
		/// </summary>
		/// <param name="bounds">specifies the bounds in which the legend will draw</param>
		public override void SetBounds( Rectangle bounds)
		{
			outerBounds	 = bounds;
			// The inner bounds are recalculated every time, so they always follow the latest outer
			// bounds.
			CalculateInnerBounds();
		}
		

		/// <summary>
		/// Determines if the legend is visible based on the State
		/// </summary>
		public override bool IsVisible()
		{
			LegendAppearance ca = (LegendAppearance) GetAppearance( );
			return ca.Visible;
		}


		/// <summary>
		/// Takes care of drawing the border and background area of all legends.
		/// </summary>
		/// <param name="scene">Scene to fill</param>
		public override void FillSceneGraph( SceneGraph scene )
		{
			base.FillSceneGraph(scene);
			LegendAppearance ca = (LegendAppearance) GetAppearance( );
			Rectangle outerDrawRect = GetOuterDrawRect();
			// Margins larger than the bounds produce an empty or negative rectangle, and in that
			// case nothing is drawn.
			if ( outerDrawRect.Width <= 0 || outerDrawRect.Height <= 0 ) return;

			Box outerRect = new Box( outerDrawRect );
			outerRect.fillColor = Color.FromArgb(ca.AlphaLevel, ca.BackgroundColor);
			outerRect.drawColor = ca.BorderColor;
			// With a border thickness of zero the border colour is cleared, so no border line is
			// drawn.
			if ( ca.BorderThickness == 0 )
		    	outerRect.drawColor = Color.Empty;
            		
			outerRect.drawThickness = ca.BorderThickness;
			outerRect.lineStyle.DrawStyle = ca.BorderStyle;
			scene.Add( outerRect );
		}

		/// <summary>
		/// Generates the outer edge of the legend area.
		/// </summary>
		protected Rectangle GetOuterDrawRect()
		{
			LegendAppearance ca = (LegendAppearance) GetAppearance( );
			// Outer bounds shrunk by the legend margins. For bounds 100 wide with left and right
			// margins of 10, the result starts at X+10 and is 80 wide.
			Rectangle outerDrawRect = new Rectangle(outerBounds.X + ca.Margins.Left, 
				outerBounds.Y + ca.Margins.Top, 
				outerBounds.Width - ca.Margins.Left - ca.Margins.Right, 
				outerBounds.Height - ca.Margins.Top - ca.Margins.Bottom);
			return outerDrawRect;
		}


		/// <summary>
		/// Generates the inner edge of the legend area.
		/// </summary>
		protected Rectangle GetInnerDrawRect()
		{
			Rectangle outerDrawRect = GetOuterDrawRect();
			// Outer draw rectangle shrunk by the padding on every side. With a padding of 5, an
			// 80×40 rectangle becomes 70×30.
			Rectangle innerDrawRect = new Rectangle(outerDrawRect.X + boundsBuffer, 
				outerDrawRect.Y + boundsBuffer, 
				outerDrawRect.Width - boundsBuffer * 2, 
				outerDrawRect.Height - boundsBuffer * 2);
			return innerDrawRect;
		}
	}
}
