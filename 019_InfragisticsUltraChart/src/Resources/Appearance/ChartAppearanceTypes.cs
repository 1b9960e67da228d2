/*
 * Lists the appearance categories that IChartComponent.GetChartAppearance takes: 28 distinct
 * values, from Border = 0 through Axis = 27, followed by alias names that reuse those values.
 */
namespace Infragistics.UltraChart.Resources.Appearance
{
	public enum ChartAppearanceTypes
	{
		Border,
		Legend,
		TitleTop,
		TitleLeft,
		TitleRight,
		TitleBottom,
		Color,
		Tooltip,
		Data,
		AxisX,
		AxisY,
		AxisZ,
		Bar,
		Column,
		Area,
		Line,
        Pie,
        Bubble,
        Scatter,
        HeatMap,
        HeatMap3D,
        Pie3D,
        Column3D,
        Bar3D,
        View3D,
        Candle,
        Background,
        Axis,
		/// <summary>
		/// Each alias shares its target's value. For example, LineChart and Linear both equal Line
		/// (15), so two such names cannot be separate cases in one switch.
		/// </summary>
		AreaChart = Area, BarChart = Bar, BarChart3D = Bar3D, BubbleChart = Bubble, CandleChart = Candle, ColorModel = Color, ColorAppearance = Color, ColumnChart = Column, ColumnChart3D = Column3D, DataSource = Data, HeatMapChart = HeatMap, LineChart = Line, Linear = Line, PieChart = Pie, PieChartAppearance = Pie, ScatterChart = Scatter, ChartGrid = Axis, ThreeDGrid = Axis, Chart3DAppearance = View3D, TitleTopLeft = TitleTop,
		/// <summary>
		/// SecondaryYAxis equals AxisY (10), while SecondaryXAxis, XAxis2 and Y2_Axis equal AxisZ
		/// (11).
		/// </summary>
		XAxis = AxisX, X_Axis = AxisX, PrimaryXAxis = AxisX, AxisPrimaryCategory = AxisX, YAxis = AxisY, Y_Axis = AxisY, AxisPrimaryValue = AxisY, SecondaryYAxis = AxisY, SecondaryXAxis = AxisZ, XAxis2 = AxisZ, Y2_Axis = AxisZ
	}
}
