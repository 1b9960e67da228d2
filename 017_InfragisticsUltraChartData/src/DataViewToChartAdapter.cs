using System.Collections;
using System.Data;

namespace Infragistics.UltraChart.Data
{
	/// <summary>
	/// Reads a DataView as the rows it shows, in its sort order.
	/// </summary>
	public class DataViewToChartAdapter : DataTableToChartAdapter
	{
		public DataViewToChartAdapter(DataView connectTo) : base(connectTo.ToTable())
		{
		}
	}

	/// <summary>
	/// Reads an IList as one column of values, one row per item.
	/// </summary>
	public class IListToChartAdapter : ChartDataAdapter
	{
		private IList list;

		public IListToChartAdapter(IList connectTo)
		{
			list = connectTo;
		}

		public override int GetRowCount() { return list.Count; }
		public override int GetColumnCount() { return 1; }
		public override double GetValue(int row, int column)
		{
			try { return System.Convert.ToDouble(list[row]); }
			catch (System.Exception) { return 0; }
		}
		public override object GetObjectValue(int row, int column) { return list[row]; }
		public override string GetStringValue(int row, int column) { return System.Convert.ToString(list[row]); }
		public override object GetRowLabel(int row) { return DataConstString.DemoRowLabel + row; }
		public override object GetColumnLabel(int column) { return DataConstString.DemoColLabel + column; }
		public override bool IsColumnNumeric(int column) { return true; }
		public override bool IsColumnNumeric(int row, int column) { return !(list[row] is string); }
		public override bool IsColumnDateTime(int column) { return false; }
		public override bool IsColumnString(int column) { return false; }
	}
}
