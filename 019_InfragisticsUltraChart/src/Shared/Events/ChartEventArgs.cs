using System;
using System.Drawing;

namespace Infragistics.UltraChart.Shared.Events
{
	/// <summary>
	/// The data cell behind a chart item: its row, column, value and labels.
	/// </summary>
	public class ChartDataEventArgs : EventArgs
	{
		private int row, column;
		private double value;
		private object rowLabel, columnLabel;

		public ChartDataEventArgs(int row, int column, double value, object rowLabel, object columnLabel)
		{
			this.row = row; this.column = column; this.value = value;
			this.rowLabel = rowLabel; this.columnLabel = columnLabel;
		}

		public int DataRow { get { return row; } }
		public int DataColumn { get { return column; } }
		public double DataValue { get { return value; } }
		public object RowLabel { get { return rowLabel; } }
		public object ColumnLabel { get { return columnLabel; } }
	}

	/// <summary>
	/// The chart's background colour changed; carries the colour it had before.
	/// </summary>
	public class ChartBackColorChangedEventArgs : EventArgs
	{
		private Color oldColor;
		public ChartBackColorChangedEventArgs(Color oldColor) { this.oldColor = oldColor; }
		public Color OldColor { get { return oldColor; } }
	}

	/// <summary>
	/// The chart's background image changed; carries the image it had before.
	/// </summary>
	public class ChartBackgroundImageChangedEventArgs : EventArgs
	{
		private Image oldImage;
		public ChartBackgroundImageChangedEventArgs(Image oldImage) { this.oldImage = oldImage; }
		public Image OldImage { get { return oldImage; } }
	}
}
