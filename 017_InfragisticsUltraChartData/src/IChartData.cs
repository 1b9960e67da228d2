namespace Infragistics.UltraChart.Data
{
	/// <summary>
	/// The table of values a chart draws: rows and columns of cells with their labels and ranges.
	/// </summary>
	public interface IChartData
	{
		int GetRowCount();
		int GetColumnCount();
		double GetValue(int row, int column);
		object GetObjectValue(int row, int column);
		string GetStringValue(int row, int column);
		object GetRowLabel(int row);
		object GetColumnLabel(int column);
		int GetRowLabelsColumn();
		void SetRowLabelsColumn(int column);
		bool GetUseRowLabels();
		void SetUseRowLabels(bool use);
		double GetDataMin();
		double GetDataMax();
		double GetDataMinColumn(int column);
		double GetDataMaxColumn(int column);
		bool IsColumnNumeric(int column);
		bool IsColumnNumeric(int row, int column);
		bool IsColumnString(int column);
		bool IsColumnDateTime(int column);
	}

	/// <summary>
	/// A view of an IChartData with columns left out, rows and columns swapped and zero alignment.
	/// </summary>
	public interface IChartDataFilter : IChartData
	{
		IChartData GetRawData();
		void IncludeColumn(int realColumnNum, bool include);
		bool IsColumnIncluded(int realColumnNum);
		void ResetColumnList();
		void SetSwapRowsAndColumns(bool swap);
		void SetZeroAlignment(bool zero);
		int GetFilteredColumnNumber(int column);
		int GetRealColumnNumber(int column);
		int GetRealRowNumber(int row);
	}
}
