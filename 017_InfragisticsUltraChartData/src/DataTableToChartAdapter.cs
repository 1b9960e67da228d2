using System;
using System.Data;

namespace Infragistics.UltraChart.Data
{
	/// <summary>
	/// This data adapter allows you to use a System.Data.DataTable as its data source.
	/// </summary>
	public class DataTableToChartAdapter: ChartDataAdapter
	{
		private DataTable tableConnectedTo;

		/// <summary>
		/// Connects the adapter to the specified DataTable.
		/// </summary>
		/// <param name="connectTo">The DataTable to which the adapter should be connected.</param>
		public DataTableToChartAdapter (DataTable connectTo)
		{
			tableConnectedTo = connectTo;
		}

		/// <summary>
		/// Returns the Number of Rows in the Chart's Data Source
		/// </summary>
		public override int GetRowCount()
		{
			return tableConnectedTo.Rows.Count;
		}

		/// <summary>
		/// Returns the Number of Columns in the Chart's Data Source
		/// </summary>
		public override int GetColumnCount()
		{
			return tableConnectedTo.Columns.Count;
		}

		/// <summary>
		/// Returns the data in the given cell
		/// </summary>
		/// <param name="row">The row which contains the data desired</param>
		/// <param name="column">The column which contains the data desired</param>
		public override double GetValue(int row, int column)
		{
			double retVal = 0;
			// Only upper bounds are checked; a cell that cannot convert, such as DBNull or text,
			// is read as 0.
			if (row < GetRowCount() && column < GetColumnCount())
			{
				object val = tableConnectedTo.Rows[row][column];
				try
				{
					retVal = Convert.ToDouble(val);
				} 
				catch (Exception) {}
			}
			return retVal;
		}

		/// <summary>
		/// Returns a data as an object for a given cell in the data source.
		/// </summary>
		/// <param name="row">The row for which the value is obtained.</param>
		/// <param name="column">The column for which the value is obtained.</param>
		public override object GetObjectValue(int row, int column)
		{
			object retVal = null;
			if (row < GetRowCount() && column < GetColumnCount())
			{
				retVal = tableConnectedTo.Rows[row][column];
			}
			return retVal;
		}

		/// <summary>
		/// Returns a string representation of the value at a given cell in the data source.
		/// </summary>
		/// <param name="row">The row for which the value is obtained.</param>
		/// <param name="column">The column for which the value is obtained.</param>
		[Obsolete("Use GetObjectValue.")]
		public override string GetStringValue(int row, int column)
		{
			if (IsColumnString(column))
				return Convert.ToString(tableConnectedTo.Rows[row][column]);
			return GetValue(row, column).ToString();
		}

		/// <summary>
		/// Returns the Row Label of a given row.
		/// </summary>
		/// <param name="row">The row number whose label is desired</param>
		public override object GetRowLabel(int row)
		{
			object retVal = null;
			if (useRowLabel && rowLabelsColumn >= 0 && rowLabelsColumn < tableConnectedTo.Columns.Count)
			{
				// A row index out of range throws inside this block and returns null; the bounds
				// check below then never changes the result.
				try
				{
					retVal = tableConnectedTo.Rows[row][rowLabelsColumn];
				}
				catch (Exception)
				{
					return null;
				}
				if (row >= GetRowCount() || rowLabelsColumn >= GetColumnCount())
					retVal = DataConstString.DemoRowLabel + row;
			}
			else
				retVal = DataConstString.DemoRowLabel + row.ToString();
			return retVal;
		}

		/// <summary>
		/// Returns the label for a given column.
		/// </summary>
		/// <param name="column">The column for which the label is desired</param>
		public override object GetColumnLabel(int column)
		{
			if (column >= tableConnectedTo.Columns.Count)
				return DataConstString.DemoColLabel + column.ToString();
			return tableConnectedTo.Columns[column].ColumnName;
		}

		
		/// <summary>
		/// True if the adapter is connected to a valid data source.
		/// </summary>
		public bool IsTableDataValid()
		{
			if (tableConnectedTo.DesignMode)
				return false;
			// A usable table needs at least two columns, one for labels and one for values, and
			// one row.
			if (tableConnectedTo.Columns.Count < 2)
				return false;
			if (tableConnectedTo.Rows.Count < 1)
				return false;
			return true;
		}

		/// <summary>
		/// Returns true if a given column should be treated as a numeric data
		/// </summary>
		/// <param name="column">The column desired</param>
		public override bool IsColumnNumeric(int column)
		{
			if (tableConnectedTo == null || column >= tableConnectedTo.Columns.Count)
				return false;
			Type colType = tableConnectedTo.Columns[column].DataType;
			// Every type other than string and DateTime, object included, counts as numeric;
			// GetValue then yields 0 for cells it cannot convert.
			if (colType == typeof(string) || colType == typeof(DateTime))
				return false;
			return true;
		}

		public override bool IsColumnDateTime(int column)
		{
			if (tableConnectedTo == null || column >= tableConnectedTo.Columns.Count)
				return false;
			Type colType = tableConnectedTo.Columns[column].DataType;
			if (colType == typeof(DateTime))
				return true;
			return false;
		}

        /// <summary>
        /// Returns true if the column is a string column
        /// </summary>
        public override bool IsColumnString(int column)
        {
            if (tableConnectedTo == null || column >= tableConnectedTo.Columns.Count)
                return false;
            Type colType = tableConnectedTo.Columns[column].DataType;
            if (colType == typeof(string))
                return true;
            return false;
        }


		public override bool IsColumnNumeric(int row, int column)
		{
			// Numeric status is per column only; the row is ignored.
			return IsColumnNumeric(column);
		}
	}

}
