namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// Bit flags held in Axis.drawingStyle: what an axis draws, how it is oriented and docked,
	/// and how its ticks are spaced.
	/// </summary>
	public sealed class AxisStyle
	{
		private AxisStyle() { }
		public const int AxisLineVisible = 1;
		public const int MajorGridLineVisible = 1 << 1;
		public const int MinorGridLineVisible = 1 << 2;
		public const int MajorLabelVisible = 1 << 3;
		public const int MinorLabelVisible = 1 << 4;
		public const int MajorTickVisible = 1 << 5;
		public const int MinorTickVisible = 1 << 6;
		public const int OrientationHorizontal = 1 << 7;
		public const int OrientationVertical = 1 << 8;
		public const int DockingStyleLeft = 1 << 9;
		public const int DockingStyleRight = 1 << 10;
		public const int DockingStyleTop = 1 << 11;
		public const int DockingStyleBottom = 1 << 12;
		public const int TickStyleDataInterval = 1 << 13;
		public const int TickStyleDataValue = 1 << 14;
		public const int TickStylePercentage = 1 << 15;
		public const int MathStyleLinear = 1 << 16;
	}
}
