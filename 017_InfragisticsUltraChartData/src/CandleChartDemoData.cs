/*
 * Serves seventeen fixed rows of open, high, low, close and volume figures as chart data, each led
 * by a DateTime in column 0 that becomes the row label. The constructor fills the table first. It
 * then reads the column 2 maximum and the column 3 minimum through the base class, whose first
 * such call computes every min/max array.
 */
using System;

namespace Infragistics.UltraChart.Data
{
	public class CandleChartDemoData : ChartDataAdapter, IChartData
	{
		#region Data

		private object [,] data;
		#endregion Data

		private string [] columnLabels = {"Date", "Open", "High", "Low", "Close", "Volume", "Adj. Close"
		};

		private void setData()
		{
			int i;
			// The d suffixes make whole numbers box as double, so the (double) unboxing in
			// GetValue works for each numeric cell.
			data = new object[17,6] {
									{new DateTime(2,1,21),8d,8.34,8d,8.25,62300d},
									{new DateTime(2,1,14),8.34,8.42,7.88,7.92,94900d},
									{new DateTime(2,1,7),8.5,8.98,8.35,8.37,103100d},
									{new DateTime(1,12,31),8.85,8.89,8.11,8.49,146100d},
									{new DateTime(1,12,24),9.2,9.2,8.64,8.95,51200d},
									{new DateTime(1,12,17),7.95,9.4,7.8,9.4,183000d},
									{new DateTime(1,12,10),7.4,8d,7.3,7.91,135500d},
									{new DateTime(1,12,3),6.49,7.35,6.01,7.34,213000d},
									{new DateTime(1,11,26),7.25,7.35,6.43,6.58,257500d},
									{new DateTime(1,11,19),7.12,7.5,6.75,7.15,58500d},
									{new DateTime(1,11,12),7.7,7.95,6.83,7.02,84600d},
									{new DateTime(1,11,5),7.55,7.88,6.85,7.8,79000d},
									{new DateTime(1,10,29),8.14,8.4,7.1,7.55,92800d},
									{new DateTime(1,10,22),7.6,8.4,7.5,8.04,90300d},
									{new DateTime(1,10,15),7.85,7.88,7.1,7.5,81900d},
									{new DateTime(1,10,8),7.45,8d,7.15,7.95,151800d},
									{new DateTime(1,10,1),5.95,7.45,5.7,7.45,118500d}
			};
			// Replaces the literal dates so that row i is dated i days after the current time.
			for (i = 0; i < data.GetLength(0); i++ ) 
				data[i,0] = DateTime.Now.Add(new TimeSpan(i, 0,0,0));
		}

		public CandleChartDemoData()
		{
			setData();
			DataMax = GetDataMaxColumn(2);
			// With zero alignment on, column 3 (all positive, lowest 5.7) reports 0, so DataMin
			// becomes 0, while DataMax is 9.4 from column 2.
			DataMin = GetDataMinColumn(3);
		}

		#region IChartData Members

		public override bool IsColumnNumeric(int row, int column)
		{
			bool retVal = false;
			// Checks the boxed runtime type, so the DateTime cells in column 0 are left out of
			// CalculateMinMax.
			if (data[row, column] is Int32 || data[row, column] is double || data[row, column] is float)
				retVal = true;
			return retVal;
		}

		public override int GetRowCount()
		{
			return data.GetLength(0);
		}

		public override int GetColumnCount()
		{
			int retVal = data.GetLength(1);
			return retVal;
		}

		public override double GetValue(int row, int column)
		{
			// Column 0 holds DateTime, so unboxing it here throws InvalidCastException.
			double retVal = (double)data[row, column];
			return retVal;
		}

		public override object GetObjectValue(int row, int column)
		{
			return data[row, column];		
		}

		public override string GetStringValue(int row, int column)
		{
			return data[row, column].ToString();
		}

		public override object GetRowLabel(int row)
		{
			return ((DateTime) data[row, 0]).ToString("yy-MMM-dd");
		}

		public override object GetColumnLabel(int column)
		{
			return columnLabels[column];
		}

		public override bool IsColumnNumeric(int column)
		{
			return (column > 0);
		}

        public override bool IsColumnDateTime(int column)
        {
            return (column == 0);
        }

        public override bool IsColumnString(int column)
        {
            return false;
        }
		#endregion
	}
}
