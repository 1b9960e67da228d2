namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Selects which appearance section a chart component returns from GetChartAppearance.
	/// </summary>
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
        Axis
	}
}
