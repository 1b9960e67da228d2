using System;

namespace Infragistics.UltraChart.Data
{
	/// <summary>
	/// Implements the IChartData interface over a double [,] array.
	/// </summary>
	public class ArrayToChartAdapter: ChartDataAdapter
	{
		/// <summary>
		/// Either a one- or two-dimensional array of double, int or float, as CreateAdapter allows.
		/// </summary>
		private Array arrayConnectedTo;
		private int arrayRank;

		/// <summary>
		/// Connects the adapter to the specified array
		/// </summary>
		/// <param name="connectTo">The array to which the data adapter will be connected</param>
		public ArrayToChartAdapter (Array connectTo)
		{
			arrayConnectedTo = connectTo;
			arrayRank = arrayConnectedTo.Rank;
		}

		/// <returns>Returns the number of rows</returns>
		public override int GetRowCount()
		{
			return arrayConnectedTo.GetLength(0);
		}

		/// <summary>
		/// Returns the Number of Columns in the Chart's Data Source.  For a single dimensioned array, returns  1; for a double dimensioned array, returns the number of columns.
		/// </summary>
		public override int GetColumnCount()
		{
			if (arrayRank == 1)
				return 1;
			return arrayConnectedTo.GetLength(1);
		}

		/// <summary>
		/// Returns the data in the given cell.  For a single dimensioned array, the value of the cell is the value of that array element.  For double dimensioned arrays, column values can range from 0 to GetColumnCount() - 1.
		/// </summary>
		/// <param name="row">The row for which the value is obtained.</param>
		/// <param name="column">The column for which the value is obtained.</param>
		public override double GetValue(int row, int column)
		{
			if (arrayRank == 1)
			{
				// A row or column past the end yields 0; negative indexes are not checked and the
				// array access throws.
				if (row < arrayConnectedTo.GetLength(0))
					return Convert.ToDouble(arrayConnectedTo.GetValue(row));
			}
			else
			{
				if (row < arrayConnectedTo.GetLength(0) && column < arrayConnectedTo.GetLength(1))
					return Convert.ToDouble(arrayConnectedTo.GetValue(row, column));
			}
			return 0;
		}

		/// <summary>
		/// Returns a data as an object for a given cell in the data source.  For a single dimensioned array, the value of the cell is the value of that array element.  For double dimensioned arrays, column values can range from 0 to GetColumnCount() - 1.
		/// </summary>
		/// <param name="row">The row for which the value is obtained.</param>
		/// <param name="column">The column for which the value is obtained.</param>
		public override object GetObjectValue(int row, int column)
		{
			return GetValue(row, column);
		}

		/// <summary>
		/// Returns a string representation of the value at a given cell in the data source.
		/// </summary>
		/// <param name="row">The row for which the value is obtained.</param>
		/// <param name="column">The column for which the value is obtained.</param>
		[Obsolete("Use GetObjectValue.")]
		public override string GetStringValue(int row, int column)
		{
			return GetValue(row, column).ToString();
		}

		/// <summary>
		/// Returns the Row Label of a given row.  The row label can be used to used as the labels for the x-axis, the index for Pie Charts, etc.
		/// </summary>
		/// <param name="row">The row number whose label is desired.</param>
		public override object GetRowLabel(int row)
		{
			// For a one-dimensional array the column index is ignored, so any label column reads
			// the element itself.
			if (useRowLabel && rowLabelsColumn >= 0)
				return GetStringValue(row, rowLabelsColumn);
			return DataConstString.DemoRowLabel + row;
		}

		/// <summary>
		/// Returns the label for a given column.  This is used by the Pie Chart and Chart Legend.
		/// </summary>
		/// <param name="column">The column for which the label is desired.</param>
		public override object GetColumnLabel(int column)
		{
			return DataConstString.DemoColLabel + column;
		}

		/// <summary>
		/// Returns true if a given column should be treated as a numeric data
		/// </summary>
		public override bool IsColumnNumeric(int column)
		{
			if (arrayRank == 1)
			{
				if (column == 0)
					return true;
			}
			else
			{
				if (column >= 0 && column < arrayConnectedTo.GetLength(1)) 
					return true;
			}
			return false;
		}

        public override bool IsColumnDateTime(int column)
        {
            return false;
        }

        public override bool IsColumnString(int column)
        {
            return false;
        }

		/// <summary>
		/// Every array cell counts as numeric, so each one takes part in min/max.
		/// </summary>
		public override bool IsColumnNumeric(int row, int column)
		{
			return true;
		}

    }
}
