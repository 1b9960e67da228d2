using System.Drawing.Drawing2D;
using System.ComponentModel.Design;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Data;


namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// Linear axis types are those axes that are linearly numeric scales, as opposed to those that are 
	/// non-linear such as logarithmic or qualitive such as datetime.
	/// </summary>
	public enum LinearAxisType
	{
		/// <summary>
		/// NumericDatas are true numbers that have intrinsic values related to units of measure.
		/// </summary>
		NumericData,

		/// <summary>
		/// ItemRowLabeling allows the values on the axis to be x, y plus the name of a particular series's name.
		/// </summary>
		ItemRowLabeling,

		/// <summary>
		/// ItemColumnLabeling allows the values on the axis to be x, y, plus the name of a particular item in the series.
		/// </summary>
		ItemColumnLabeling,
		Numeric = NumericData,
	}

	/// <summary>
	/// Since at the end of the day we will need to draw the set labels, as opposed to the true value of what
	/// is in view, these are datatypes that can be returned for these circumstances,  particulary when using
	/// qualitative axis (non numbers.)
	/// </summary>
	public enum SetLabelAxisType
	{
		/// <summary>
		/// GroupBySeries is a qualitative axis where set labels are the series numbers.
		/// </summary>
		GroupBySeries,

		/// <summary>
		/// ContinuousData are numbers which have a quantitative unit of measure.
		/// </summary>
		ContinuousData,

		/// <summary>
		/// For DateData instances
		/// </summary>
		DateData,
		SetData = GroupBySeries, LabelAxis = GroupBySeries
	}
}
