using System;

namespace Infragistics.UltraChart.Data
{
	/// <summary>
	/// A simple test data object that returns random number between -50 and 50.
	/// </summary>
	public class ChartDemoData: ChartDataAdapter, IChartData
	{
		#region Data
		private double [,] data;
		/// <summary>
		/// Defaults of a 5 by 5 grid with values between -50 and 50.
		/// </summary>
		private int MaxRows = 5;
		private int MaxColumns = 5;
		private double MaxData = 50;
		private double MinData = -50;
		private string [] rowLabels = {"Avery", "Blake", "Casey", "Drew", "Emery", "Finley", "Gray"
				};
		private string [] columnLabels = {
											 "Pizza", "Cookies", "Sandwich", "IceCream", "Cheese Steak"
											 };
		private bool swapRowsAndColumns = false;
		#endregion Data

		/// <summary>
		/// Initialize the ChartDemoData object with test data
		/// </summary>
		public ChartDemoData()
		{
			data = new double[MaxRows, MaxColumns];

			Random r = new Random();

			double v;

			double scale = MaxData - MinData;

			for (int i=0; i < MaxRows; i++ ) 
			{
				for (int j = 0; j < MaxColumns; j++) 
				{
					// Centred on zero: (NextDouble - 0.5) * 100 falls in -50 up to just under 50;
					// it ignores MinData and works only for a symmetric range.
					v = (r.NextDouble() - 0.5) * scale;
					if (v > DataMax)
						DataMax = v;
					if (v < DataMin)
						DataMin = v;
					data[i,j] = v;
				}
			}
			// Replaces the running DataMax and DataMin kept above with a full recompute, which
			// also fills the per-row and per-column arrays.
			CalculateMinMax();
		}

		public ChartDemoData(int rows, int columns, double maxD, double minD, bool addRowLabels)
		{
			MaxRows = rows;
			MaxColumns = columns;
			MaxData = maxD;
			MinData = minD;
			data = new double[MaxRows, MaxColumns];
			Random r = new Random();
			double v;
			double scale = MaxData - MinData;
			// With row labels, column 0 is left at 0 during the min/max pass and only then filled
			// with small integers, so those label values are not in the computed ranges.
			int jStart = addRowLabels ? 1 : 0;
			for (int i = 0; i < MaxRows; i++)
			{
				for (int j = jStart; j < MaxColumns; j++)
				{
					// Spans minD up to just below maxD, so maxD must not be less than minD for the
					// intended range.
					v = MinData + r.NextDouble() * scale;
					data[i,j] = v;
				}
			}
			CalculateMinMax();
			if (addRowLabels)
			{
				// k is at least 1 and below the label count, so labels take values 0..k-1.
				int k = r.Next(1, rowLabels.Length);
				for (int i = 0; i < MaxRows; i++)
				{
					data[i, 0] = r.Next(0, k);
				}
			}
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
			swapRowsAndColumns = swap;
			// Swapping changes the row and column counts, so the cached ranges are marked stale
			// for the next getter.
			staleMinMax = true;
		}

		#region IChartData Members

		/// <summary>
		/// Returns the Number of Rows in the Chart's Data Source
		/// </summary>
		public override int GetRowCount()
		{
			if (swapRowsAndColumns)
				return MaxColumns;
			else
				return MaxRows;
		}

		/// <summary>
		/// Returns the Number of Columns in the Chart's Data Source
		/// </summary>
		public override int GetColumnCount()
		{
			if (swapRowsAndColumns)
				return MaxRows;
			else
				return MaxColumns;
		}

		/// <summary>
		/// Returns the data in the given cell
		/// </summary>
		/// <param name="row">The row which contains the data desired</param>
		/// <param name="column">The column which contains the data desired</param>
		public override double GetValue(int row, int column)
		{
			if (swapRowsAndColumns)
				return data[column, row];
			else
				return data[row, column];			
		}

		/// <summary>
		/// Returns a data as an object for a given cell in the data source.
		/// </summary>
		/// <param name="row">The row for which the value is obtained.</param>
		/// <param name="column">The column for which the value is obtained.</param>
		public override object GetObjectValue(int row, int column)
		{
			if (swapRowsAndColumns)
				return data[column, row];
			else
				return data[row, column];			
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
				return data[column, row].ToString();
			return data[row, column].ToString();
		}

		/// <summary>
		/// Returns the Row Label of a given row.
		/// </summary>
		/// <param name="row">The row number whose label is desired</param>
		public override object GetRowLabel(int row)
		{
			if (swapRowsAndColumns)
				return DataConstString.DemoRowLabel + row.ToString();
			else
				return DataConstString.DemoRowLabel + row.ToString();
		}

		/// <summary>
		/// Returns the label for a given column.
		/// </summary>
		/// <param name="column">The column for which the label is desired</param>
		public override object GetColumnLabel(int column)
		{
			if (swapRowsAndColumns)
				return DataConstString.DemoRowLabel + column.ToString();
			else
				return DataConstString.DemoColLabel + column.ToString();
		}

		/// <summary>
		/// Returns true if a given column should be treated as a numeric data
		/// </summary>
		/// <param name="column">The column desired</param>
		public override bool IsColumnNumeric(int column)
		{
			return true;
		}

		public override bool IsColumnNumeric(int row, int column)
		{
			return true;
		}
		public override bool IsColumnDateTime(int column)
		{
			return false;
		}

        /// <summary>
        /// Returns true if the column is a string column
        /// </summary>
        public override bool IsColumnString(int column)
		{
			return false;
		}

		#endregion		
	}
	
}
