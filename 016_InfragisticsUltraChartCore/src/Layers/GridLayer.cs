#region Using directives

using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Resources;

#endregion

namespace Infragistics.UltraChart.Core.Layers
{
    /// <summary>
    /// Derives from Layer to provide a basis for grid implementations.
    /// </summary>
    /// <remarks>
    /// <p>
    /// A grid layer is a navigation content representing the x and y axes on a chart.
    /// </p>
    /// <p>The x axis provides a navigation path named column from the left to the right of a grid, and the y axis provides a navigation path named rows from the top to the bottom of a grid along the y axis. At the intersection of colum and row is a navigation spot that can be refered to by indices of the column and the row, cellWidth and cellHeight.</p>
    /// </remarks>
	/// <example>
	/// 	<para>A grid is just a concrete of <b>GridLayout</b> class. Consider the small chart - TreeMap for example:</para>
	/// 	<img src="../shared/treemap_grid_example.bmp" border="0" />
	/// </example>
    public class GridLayer : Layer
    {
        /// <summary>
        /// A constant value specified as the default buffer zone for a <see cref="GridLayer"/>.
        /// </summary>
        public const int gridBufferZone = 0;
        /// <summary>
        /// Set by SetChartType so that derived grids can change their layout per chart type.
        /// </summary>
        protected Infragistics.UltraChart.Shared.Styles.ChartType chartType;

        public bool zeroAlign = true;

        /// <summary>
        /// Constructs an instance of <see cref="GridLayer"/> class.
        /// </summary>
        /// <param name="component"></param>
        /// <param name="core"></param>
        public GridLayer(IChartComponent component, ChartCore core) : base (component, core)
        {
        }

        /// <summary>
        /// Sets the location and size of a <see cref="GridLayer"/>
        /// </summary>
        /// <param name="bounds">A Rectangle that specifies the location and size of this <see cref="GridLayer"/>.</param>
        /// <remarks>
        /// <p class="body">The <b>Inflate</b> method is used to enlarge or shrink the Rectangle by the specified amount. The top-left corner of Inflated Rectangle is located at an amount specified by the x- and y- coordinates of this Rectangle. The bottom-right corner of Inflated Rectangle is located at an amount equal to the sum of the horizontal and vertical dimensions specified by the width and height parameters.</p>
        /// </remarks>
        public override void SetBounds(Rectangle bounds)
        {
            // The Rectangle.Inflate method takes in deltas, not actual values. Therefore, we need to specify the difference in the 
            // size of the rectangle, not the new size of the rectangle. 
            bounds.Inflate( 0, 0 );

            // Inflate(0, 0) leaves the bounds unchanged, so the base layer receives the same
            // rectangle.
            base.SetBounds(bounds);
        }

        /// <summary>
        /// Fills the scene graph for this Layer class
        /// </summary>
        /// <param name="scene"></param>
        public override void FillSceneGraph(SceneGraph scene)
        {
            // DO NOT DLETE THIS METHOD IF IT IS OK WITHOUT ANY CODE
            base.FillSceneGraph (scene);
        }

        /// <summary>
        /// Handles changes to the type of the chart.
        /// </summary>
        /// <param name="type">The new value of the chart type.</param>
        /// <remarks>
        /// <p class="body">Notifies the grid layer that the chart type has changed, invoke SetChartType. In the method, a local variable chartType is set to the new value of the chart type parameter.SetChartType allows a grid to modify the way it is drawn and structured based on the type of the chart.</p>
        /// </remarks>
        public virtual void SetChartType(Infragistics.UltraChart.Shared.Styles.ChartType type)
        {
            // Only the value is stored here; any redraw or restructuring is up to derived grids.
            chartType = type;
        }
    }

}
