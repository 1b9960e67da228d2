namespace Infragistics.UltraChart.Shared.Styles
{
	/// <summary>
	/// Values are fixed explicitly because saved settings store the number; append new types at the
	/// end instead of renumbering.
	/// </summary>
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
        CandleChart         = 14
    }
}
