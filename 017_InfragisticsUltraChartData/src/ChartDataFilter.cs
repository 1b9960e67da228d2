using System;
using System.Collections;

namespace Infragistics.UltraChart.Data
{
	/// <summary>
	/// Implements IChartDataFilter.
	/// </summary>
	public class ChartDataFilter: ChartDataAdapter, IChartDataFilter
	{
		/// <summary>
		/// The wrapped source; the list of included columns indexes into its columns.
		/// </summary>
		private IChartData connectTo;

		private bool swapRowsAndColumns = false;

		/// <summary>
		/// Real column numbers of the source, meant to be kept in ascending order; IsColumnIncluded
		/// stops at the first larger entry and relies on that order.
		/// </summary>
		private ArrayList columns = new ArrayList();

		protected string [] rowLabelArray;
		protected string [] columnLabelArray;

		/// <summary>
		/// Connects the filter to a data source.
		/// </summary>
		/// <param name="connectTo">The data source to which the filter will be connected</param>
		public ChartDataFilter (IChartData connectTo)
		{
			this.connectTo = connectTo;
			columns.Capacity = this.connectTo.GetColumnCount();
			// The list is still empty here, so this pass sees zero columns and every range comes
			// out 0..0 until columns are included.
			CalculateMinMax();
		}

		/// <summary>
		/// Gets the raw data source connected to the filter.
		/// </summary>
		public IChartData GetRawData()
		{
			return connectTo;
		}

		/// <summary>
		/// For a given row in the filtered data, returns the row number in the raw data source.
		/// </summary>
		public int GetRealRowNumber(int row)
		{
			// When swapped, filtered rows are the selected source columns, so a row maps through
			// the list; an index outside it is returned unchanged.
			if (swapRowsAndColumns)
				if (row >= 0 && row < columns.Count)
					return (int) columns[row];
				else 
					return row;
			return row;
		}

		/// <summary>
		/// For a given column in the filtered data, returns the column number in the raw data source.
		/// </summary>
		public int GetRealColumnNumber(int column)
		{
			if (swapRowsAndColumns)
			{
				return column;
			}
			if (column >= 0 && column < columns.Count)
				return (int) columns[column];
			return column;
		}

		/// <summary>
		/// For a row in the raw data source, returns the row number in the filtered data source.
		/// </summary>
		public int GetFilteredRowNumber(int row)
		{
			if (swapRowsAndColumns)
			{
				for (int i = 0; i < columns.Count; i++)
				{
					if ((int)columns[i] == row)
						return i;
				}
				return -1;
			}
			else
			{
				if (row < 0 || row >= connectTo.GetRowCount())
					return -1;
				return row;
			}
		}

		/// <summary>
		/// For a column in the raw data source, returns the column number in the filtered data source.
		/// </summary>
		public int GetFilteredColumnNumber(int column)
		{
			// When swapped, filtered columns are source rows one-to-one, so only the range is
			// checked.
			if (swapRowsAndColumns)
			{
				if (column < 0 || column >= connectTo.GetRowCount())
					return -1;
				return column;
			}
			for (int i = 0; i < columns.Count; i++)
			{
				if ((int)columns[i] == column)
					return i;
			}
			return -1;
		}

		/// <summary>
		/// Indicates whether the minimum and maximum of the chart should be adjusted to be zero relative.
		/// </summary>
		public bool GetZeroAlignment()
		{
			return zeroAligned;
		}


		/// <summary>
		/// Returns the Number of Rows in the Chart's Data Source
		/// </summary>
		public override int GetRowCount()
		{
			if (swapRowsAndColumns)
				return columns.Count;
			return connectTo.GetRowCount();
		}

		/// <summary>
		/// Returns the Number of Columns in the Chart's Data Source
		/// </summary>
		public override int GetColumnCount()
		{
			if (swapRowsAndColumns)
				return connectTo.GetRowCount();
			return columns.Count;
		}

		/// <summary>
		/// Returns the data in the given cell
		/// </summary>
		/// <param name="row">The row which contains the data desired</param>
		/// <param name="column">The column which contains the data desired</param>
		public override double GetValue(int row, int column)
		{
			// Swapped access turns filtered (row, column) into source (column, selected real
			// column); an index outside the list throws.
			if (swapRowsAndColumns)
				return connectTo.GetValue(column, (int)columns[row]);
			return connectTo.GetValue(row, (int)columns[column]);
		}

		/// <summary>
		/// Returns a data as an object for a given cell in the data source.
		/// </summary>
		/// <param name="row">The row for which the value is obtained.</param>
		/// <param name="column">The column for which the value is obtained.</param>
		public override object GetObjectValue(int row, int column)
		{
			if (swapRowsAndColumns)
				return connectTo.GetObjectValue(column, (int)columns[row]);
			return connectTo.GetObjectValue(row, (int)columns[column]);
		}

		/// <summary>
		/// Returns a string representation of the value at a given cell in the data source.
		/// </summary>
		/// <param name="row">The row for which the value is obtained.</param>
		/// <param name="column">The column for which the value is obtained.</param>
		[Obsolete("Use GetObjectValue.")]
		public override string GetStringValue(int row, int column)
		{
			if (swapRowsAndColumns)
				return connectTo.GetStringValue(column, (int)columns[row]);
			return connectTo.GetStringValue(row, (int)columns[column]);
		}

		/// <summary>
		/// Returns the Row Label of a given row.
		/// </summary>
		/// <param name="row">The row number whose label is desired</param>
		public override object GetRowLabel(int row)
		{
			// Explicit label arrays repeat by modulo, so 3 labels over 5 rows give labels
			// 0,1,2,0,1.
			if (swapRowsAndColumns)
				if (columnLabelArray != null)
					return columnLabelArray[row % columnLabelArray.Length];
				else
					return connectTo.GetColumnLabel((int)columns[row]);
			if (rowLabelArray != null)
				return rowLabelArray[row % rowLabelArray.Length];
			return connectTo.GetRowLabel(row);
		}

		/// <summary>
		/// Returns the label for a given column.
		/// </summary>
		/// <param name="column">The column for which the label is desired</param>
		public override object GetColumnLabel(int column)
		{
			if (swapRowsAndColumns)
				if (rowLabelArray != null)
					return rowLabelArray[column % rowLabelArray.Length];
				else
					return connectTo.GetRowLabel(column);
			if (columnLabelArray != null)
				return columnLabelArray[column % columnLabelArray.Length];
			return connectTo.GetColumnLabel((int)columns[column]);
		}

		/// <summary>
		/// Returns true if a given column should be treated as a numeric data
		/// </summary>
		/// <param name="column">The column desired</param>
		public override bool IsColumnNumeric(int column)
		{
			bool retVal = false;
			// Negative columns are not rejected and throw on the list index.
			if (column < columns.Count)
			{
				retVal = connectTo.IsColumnNumeric((int) columns[column]);
			}
			return retVal;
		}

		public override bool IsColumnNumeric(int row, int column)
		{
			if (swapRowsAndColumns)
				return (connectTo.IsColumnNumeric((int) columns[row]));
			return connectTo.IsColumnNumeric((int) columns[column]);
		}
		public override bool IsColumnDateTime(int column)
		{
			return connectTo.IsColumnDateTime((int) columns[column]);
		}

		/// <summary>
		/// Returns true if the column can be treated as a string.
		/// </summary>
		public override bool IsColumnString(int column)
		{
            return connectTo.IsColumnString((int)columns[column]);
		}

		/// <summary>
		/// True if Y axis is represented by columns in the data source.  False if Y axis is over rows.
		/// </summary>
		public bool GetSwapRowsAndColumns()
		{
			return swapRowsAndColumns;
		}

		/// <summary>
		/// Sets the chart orientation to vertical (set the Y Axis over the columns in the data source) or horizontal (set the Y Axis over the rows in the data source).
		/// </summary>
		public void SetSwapRowsAndColumns(bool swap)
		{
			// Does not mark min/max stale, so cached ranges keep the earlier orientation until a
			// column change recomputes them.
			swapRowsAndColumns = swap;
		}

		/// <summary>
		/// Clears all the columns in the column list.
		/// </summary>
		public void ResetColumnList()
		{
			columns.Clear();
		}

		/// <summary>
		/// Includes a given column from the raw data source for plotting.  To obtain the real column number given the filtered column number, call GetRealColumnNumber.
		/// </summary>
		public void IncludeColumn(int realColumnNum, bool include)
		{
			// Finds where realColumnNum sits in the sorted list: return early on a duplicate
			// include or an absent exclude, otherwise remember the index to insert at or remove.
			int index = -1;
			for (int i = 0; i < columns.Count; i++)
			{
				if ((int)columns[i] == realColumnNum)
				{
					if (include)
						return;
					index = i;
					break;
				}
				if ((int) columns[i] > realColumnNum)
				{
					if (!include)
						return;
					// Inserts at the position of the first larger entry, so with [1,5] including 3
					// gives [1,3,5]; a first larger entry at 0 puts the value in front.
					index = i;
					break;
				}
			}
			if (index >= 0)
			{
				if (include)
				{
					columns.Insert(index, realColumnNum);
					CalculateMinMax();
				}
				else
				{
					columns.RemoveAt(index);
					CalculateMinMax();
				}
			}
			else
			{
				if (include)
				{
					// Reached only with index -1 when no larger entry exists, so the column is
					// appended at the end.
					if (index == -1)
					{
						columns.Add(realColumnNum);
						CalculateMinMax();
					}
					else
					{
						columns.Insert(index, realColumnNum);
						CalculateMinMax();
					}
				}
			}
		}

		/// <summary>
		/// Indicates whether a given column is included in the filtered data set.
		/// </summary>
		public bool IsColumnIncluded(int realColumnNum)
		{
			for (int i = 0; i < columns.Count; i++)
			{
				if ((int)columns[i] == realColumnNum)
				{
					return true;
				}
				if ((int) columns[i] > realColumnNum)
				{
					return false;
				}
			}
			return false;
		}

		/// <summary>
		/// Changes the row labels from the labels in the data source.  The row labels will be duplicated if there are more rows than strings in the array.
		/// </summary>
		public void SetRowLabels(string[] labels)
		{
			rowLabelArray = labels;
		}

		/// <summary>
		/// Returns the array of row labels
		/// </summary>
		public string [] GetRowLabels()
		{
			return rowLabelArray;
		}

		/// <summary>
		/// Changes the column labels from the labels in the data source.  The column labels will be duplicated if there are more columns than strings in the array.
		/// </summary>
		public void SetColumnLabels(string[] labels)
		{
			columnLabelArray = labels;
		}

		/// <summary>
		/// Sets the column from which to get row labels if UseRowLabels is true.
		/// </summary>
		public new void SetRowLabelsColumn(int column)
		{
			// Checked against the source column count, not the filtered count the base method
			// would use.
			if (column >= 0 && column < connectTo.GetColumnCount())
				rowLabelsColumn = column;
		}

		/// <summary>
		/// Explicit interface implementation, delegating to the base so min/max is recomputed on a
		/// change.
		/// </summary>
		void IChartDataFilter.SetZeroAlignment(bool zero)
		{
			SetZeroAlignment(zero);
		}
	}


}
