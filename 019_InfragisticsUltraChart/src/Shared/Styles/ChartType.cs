/*
 * Numbers chart types 0 to 14 explicitly, then adds alias names that share those values, plus
 * eight further types valued 15 to 22.
 */
namespace Infragistics.UltraChart.Shared.Styles
{
	public enum ChartType
	{
		ColumnChart			= 0,
		BarChart			= 1,
		AreaChart			= 2,
		LineChart 			= 3,
		PieChart  			= 4,
		BubbleChart			= 5,
		ScatterChart		= 6,
		HeatMapChart   		= 7,
		BarChart3D 			= 8,
		ColumnChart3D 		= 9,
		AreaChart3D	  		= 10,
		LineChart3D	  		= 11,
		HeatMapChart3D 		= 12,
        PieChart3D          = 13,
        CandleChart         = 14,
        /// <summary>
        /// Each alias shares its target's value, for example Pie equals ColumnChart (0) and Volume
        /// equals HeatMapChart3D (12), so two such names cannot be separate switch cases.
        /// </summary>
        Pie = ColumnChart, Bar = BarChart, Line = LineChart, Area = AreaChart, StepBarChart = LineChart, StackBarChart = AreaChart, ScatterLine = ScatterChart, ScatterSpline = BubbleChart, Bubble = BubbleChart, FinancialChart = CandleChart, CandleStickChart = CandleChart, HeatMap = HeatMapChart, HeatMap3D = HeatMapChart3D, Heatmap3DChart = HeatMapChart3D, FillBarChart_3D = BarChart3D, FillColumnChart_3D = ColumnChart3D, FillAreaChart_3D = AreaChart3D, FillLineChart_3D = LineChart3D, StackPieChart_3D = PieChart3D, StackBar = BarChart3D, PointChart = ColumnChart3D, StackArea = AreaChart3D, StackLine = LineChart3D, Volume = HeatMapChart3D,
        /// <summary>
        /// StackAreaChart through GanttChart count on from StepChart, reaching 22.
        /// </summary>
        StepChart = 15, StackAreaChart, Plot, Radial, Polar, StackBar100, BarLine, GanttChart
    }
}
