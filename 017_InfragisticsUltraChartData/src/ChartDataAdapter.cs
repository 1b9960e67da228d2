using System;
using System.Data;
using System.Collections;

namespace Infragistics.UltraChart.Data
{
	public abstract class ChartDataAdapter: IChartData
	{
		/// <summary>
		/// The sentinels start inverted so any first value replaces both; CalculateMinMax resets
		/// them to the same values before every pass.
		/// </summary>
		protected double DataMax = double.MinValue;
		protected double DataMin = double.MaxValue;
		protected bool zeroAligned = true;
		protected bool useRowLabel = false;
		protected int rowLabelsColumn = -1;
		/// <summary>
		/// True until the first CalculateMinMax completes; every getter recomputes first while it
		/// is set, so setting it is enough to force a refresh.
		/// </summary>
		protected bool staleMinMax = true;
		protected double[] dataMaxColumn;
		protected double[] dataMinColumn;
		protected double[] dataMaxRow;
		protected double[] dataMinRow;


		public abstract int GetRowCount();
		public abstract int GetColumnCount();
		public abstract double GetValue(int row, int column);
		public abstract object GetObjectValue(int row, int column);
		public abstract string GetStringValue(int row, int column);
		public abstract object GetRowLabel(int row);
		public abstract object GetColumnLabel(int column);
		public abstract bool IsColumnNumeric(int column);
		public abstract bool IsColumnNumeric(int row, int column);

        public abstract bool IsColumnDateTime(int column);
        /// <summary>
        /// Returns true if the column can be treated as a string.
        /// </summary>
        public abstract bool IsColumnString(int column);

		/// <summary>
		/// Creates an IChartData instance for a given object and data member.
		/// </summary>
		/// <param name="data">Any object that contains data.  Supported objects are ArrayLists, double [] (single dimensioned and double dimensioned), DataTable, DataView, and DataSet objects.</param>
		/// <param name="dataMember">The table name for data sources that contain multiple tables.  This parameter is ignored for other data sources.</param>
		public static IChartData CreateAdapter(object data, string dataMember)
		{
			// Stays null only for an array whose element type is not double, int or float, so
			// callers can receive null instead of an exception.
			IChartData retVal = null;
			// DataView is tested first; DataTable and DataSet share the next branch, and a named
			// table missing from the DataSet yields a null table.
			if (data is DataView)
			{
				DataViewToChartAdapter dw = new DataViewToChartAdapter((DataView) data);
				retVal = dw;
				dw.CalculateMinMax();					
			}
			else if (data is DataTable || data is DataSet)
			{
				DataTable table;
				if (data is DataSet)
				{
					if (dataMember != null && dataMember.Length > 0)
						table = ((DataSet) data).Tables[dataMember];
					else
						table = ((DataSet) data).Tables[0];
				}
				else
					table = (DataTable) data;
				DataTableToChartAdapter dm = new DataTableToChartAdapter(table);
				retVal = dm;
				dm.CalculateMinMax();
			}
			else if (data is Array)
			{
				ArrayToChartAdapter ae = null;
				Type elType = ((Array)data).GetType().GetElementType();
				if (elType == typeof(double)) 
				{
					ae  = new ArrayToChartAdapter((Array) data);
				}
				else	if (elType == typeof(int)) 
				{
					ae  = new ArrayToChartAdapter((Array) data);
				}
				else	if (elType == typeof(float)) 
				{
					ae  = new ArrayToChartAdapter((Array) data);
				}
				if (ae != null)
				{
					retVal = ae;
					ae.CalculateMinMax();
				}
			}
			else if (data is IList)
			{
				// List adapters are returned without an eager min/max pass; their first getter
				// call computes it through staleMinMax.
				retVal = new IListToChartAdapter((IList) data);
			}
			else
			{
				throw new Exception (DataConstString.DataExcpText);
			}		
			return retVal;
		}

		/// <summary>
		/// Sets the Zero Aligned status.  When true (default) the chart ensures that zero is included in the range of the data.  
		/// For example, if the min and max are between 2 and 10, they will be changed to 0 and 10.  
		/// If the minimum and maximum are between -10 and -2, the minimum and maximum are set to -10 and 0.
		/// If the minimum and maximum both include 0, no change is made.
		/// </summary>
		/// <param name="zero">True to Zero Align the chart, false to leave minimum and maximum as is.</param>
		public void SetZeroAlignment(bool zero)
		{
			// Recalculates only on a real change, so repeating the current setting costs nothing.
			if (zero != zeroAligned)
			{
				zeroAligned = zero;
				CalculateMinMax();
			}
		}

		/// <summary>
		/// Recomputes the overall, per-column and per-row ranges in one pass over numeric cells;
		/// row and column counts are read again each loop, so they must stay fixed during the pass.
		/// </summary>
		protected void CalculateMinMax()
		{
			DataMax = double.MinValue;
			DataMin = double.MaxValue;
			dataMaxColumn = new double[GetColumnCount()];
			dataMinColumn = new double[GetColumnCount()];
			dataMaxRow = new double[GetRowCount()];
			dataMinRow = new double[GetRowCount()];
			for (int row = 0; row < GetRowCount(); row++)
			{
				dataMaxRow[row] = double.MinValue;
				dataMinRow[row] = double.MaxValue;
			}
			for (int column = 0; column < GetColumnCount(); column++)
			{
				dataMaxColumn[column] = double.MinValue;
				dataMinColumn[column] = double.MaxValue;
				for (int row = 0; row < GetRowCount(); row++)
				{
					if (IsColumnNumeric(row, column))
					{
						double val = GetValue(row, column);
						if (val > DataMax)
							DataMax = val;
						if (val < DataMin)
							DataMin = val;
						if (val > dataMaxColumn[column])
							dataMaxColumn[column] = val;
						if (val < dataMinColumn[column])
							dataMinColumn[column] = val;
						if (val > dataMaxRow[row])
							dataMaxRow[row] = val;
						if (val < dataMinRow[row])
							dataMinRow[row] = val;
					}
				}
			}
			// No numeric cell was seen, so the untouched sentinels are replaced by 0..0 instead of
			// leaking MinValue and MaxValue.
			if (DataMin == double.MaxValue || DataMax == double.MinValue)
			{
				DataMin = 0;
				DataMax = 0;
			}
			// Zero alignment widens a range that lies wholly on one side of zero, so 2..10 becomes
			// 0..10 and -10..-2 becomes -10..0; a range already spanning zero is left as it is.
			if (zeroAligned)
			{
				if (DataMin < 0 && DataMax < 0)
					DataMax = 0;
				else if (DataMin > 0 && DataMax > 0)
					DataMin = 0;
				// Per-column and per-row entries with no numeric cell keep their sentinels; both
				// comparisons fail for them, so they are not touched here.
				for (int i = 0; i < dataMinColumn.Length; i++)
				{
					if (dataMinColumn[i] < 0 && dataMaxColumn[i] < 0)
						dataMaxColumn[i] = 0;
					else if (dataMinColumn[i] > 0 && dataMaxColumn[i] > 0)
						dataMinColumn[i] = 0;
				}
				for (int i = 0; i < dataMinRow.Length; i++)
				{
					if (dataMinRow[i] < 0 && dataMaxRow[i] < 0)
						dataMaxRow[i] = 0;
					else if (dataMinRow[i] > 0 && dataMaxRow[i] > 0)
						dataMinRow[i] = 0;
				}
			}
			staleMinMax = false;
		}
		/// <summary>
		/// Returns the maximum value of all data in the data source.
		/// </summary>
		public double GetDataMax()
		{
			if (staleMinMax)
				CalculateMinMax();
			return DataMax;
		}

		/// <summary>
		/// Returns the minimum value of all data in the data source.
		/// </summary>
		public double GetDataMin()
		{
			if (staleMinMax)
				CalculateMinMax();
			return DataMin;
		}

		/// <summary>
		/// Returns the maximum value for the data in the given column.  Column values can be obtained from GetColumnLabel().
		/// </summary>
		/// <param name="column">The column number for which the maximum should be obtained.</param>
		public double GetDataMaxColumn(int column)
		{
			if (staleMinMax)
				CalculateMinMax();
			// An out-of-range index returns 0 instead of throwing.
			if (column < 0 || column >= GetColumnCount())
				return 0;
			return dataMaxColumn[column];
		}

		/// <summary>
		/// Returns the minimum value for the data in the given column.  Column values can be obtained from GetColumnLabel().
		/// </summary>
		/// <param name="column">The column number for which the minimum should be obtained.</param>
		public double GetDataMinColumn(int column)
		{
			if (staleMinMax)
				CalculateMinMax();
			if (column < 0 || column >= GetColumnCount())
				return 0;
			return dataMinColumn[column];
		}

		/// <summary>
		/// Returns the maximum value for the data in the given row.  Row values can be obtained from GetRowLabel().
		/// </summary>
		/// <param name="row">The row number for which the maximum should be obtained.</param>
		public double GetDataMaxRow(int row)
		{
			if (staleMinMax)
				CalculateMinMax();
			if (row < 0 || row >= GetRowCount())
				return 0;
			return dataMaxRow[row];
		}

		/// <summary>
		/// Returns the minimum value for the data in the given row.  Row values can be obtained from GetRowLabel().
		/// </summary>
		/// <param name="row">The row number for which the minimum should be obtained.</param>
		public double GetDataMinRow(int row)
		{
			if (staleMinMax)
				CalculateMinMax();
			if (row < 0 || row >= GetRowCount())
				return 0;
			return dataMinRow[row];
		}

		/// <summary>
		/// Sets the column from which to get row labels if UseRowLabels is true.  The default value is -1.
		/// </summary>
		/// <param name="column">The column that contains the row labels</param>
		public void SetRowLabelsColumn(int column)
		{
			// An out-of-range column is ignored silently and the previous value is kept.
			if (column >= 0 && column < GetColumnCount())
				rowLabelsColumn = column;
		}
		/// <summary>
		/// Gets the Row Labels column.  The default value is -1.
		/// </summary>
		public int GetRowLabelsColumn()
		{
			return rowLabelsColumn;
		}

		/// <summary>
		/// When true, the row labels will be use the column set in SetRowLabelsColumn.  If false, default row labels will be used.
		/// </summary>
		/// <param name="use">Indicates whether to use the row labels in the specified row labels column.</param>
		public void SetUseRowLabels(bool use)
		{
			useRowLabel = use;
		}
		/// <summary>
		/// Returns TRUE if rows labels will be used (as indicated by SetUseRowLabels).
		/// </summary>
		/// <returns>Indicates whether to use the row labels in the specified row labels column.</returns>
		public bool GetUseRowLabels()
		{
			return useRowLabel;
		}
	}
}
