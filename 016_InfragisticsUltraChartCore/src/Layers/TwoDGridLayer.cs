using System.Drawing;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// A grid layer that chooses the kind of horizontal and vertical axis for each two-dimensional
	/// chart type.
	/// </summary>
	public class TwoDGridLayer : GridLayer
	{
		protected Axis Xaxis;
		protected Axis Yaxis;

		public TwoDGridLayer(IChartComponent component, Core.ChartCore core) : base(component, core)
		{
		}

		public Axis X
		{
			get { return Xaxis; }
			set { Xaxis = value; }
		}

		public Axis Y
		{
			get { return Yaxis; }
			set { Yaxis = value; }
		}

		public override void SetChartType(ChartType type)
		{
			base.SetChartType (type);

			// Chart types not listed here leave Xaxis and Yaxis as they were. If no axis was set
			// before, the lineVisible lines below throw.
			switch( chartType )
			{
				case ChartType.ScatterLine :
				case ChartType.ScatterSpline :
					Xaxis = new LinearAxis(component,this.Core, AxisNumber.X, LinearAxisType.NumericData);
					Yaxis = new LinearAxis(component,this.Core, AxisNumber.Y, LinearAxisType.NumericData);
					break;

				case ChartType.BarChart :
					Xaxis = new LinearAxis(component,this.Core, AxisNumber.X, LinearAxisType.NumericData);
					Yaxis = new SetLabelAxis(component,this.Core, AxisNumber.Y, SetLabelAxisType.GroupBySeries);
					// With the bar chart, the category axis is vertical, so the label offset is
					// turned on for Y rather than X.
					Yaxis.HorzVertLabelOffset = true;
					break;

				case ChartType.StackBarChart :
				case ChartType.StepBarChart :
					Xaxis = new SetLabelAxis(component,this.Core, AxisNumber.X, SetLabelAxisType.ContinuousData);
					Yaxis = new LinearAxis(component,this.Core, AxisNumber.Y, LinearAxisType.NumericData);
					break;

				case ChartType.Pie :
					Xaxis = new SetLabelAxis(component,this.Core, AxisNumber.X, SetLabelAxisType.GroupBySeries);
					Yaxis = new LinearAxis(component,this.Core, AxisNumber.Y, LinearAxisType.NumericData);
					Xaxis.HorzVertLabelOffset = true;
					break;
				case ChartType.StackAreaChart :
					Xaxis = new LinearAxis(component,this.Core, AxisNumber.X, LinearAxisType.ItemRowLabeling);
					Yaxis = new LinearAxis(component,this.Core, AxisNumber.Y, LinearAxisType.ItemColumnLabeling);
					break;
				case ChartType.FinancialChart :
					Xaxis = new SetLabelAxis(component,this.Core, AxisNumber.X, SetLabelAxisType.DateData);
					// Financial charts read their dates from column 0 and label them with the
					// month-day-year pattern below.
					Xaxis.DateDataColumn = 0;
					Xaxis.itemLabelFormat = "<ITEM_LABEL:MM-dd-yy>";
					Yaxis = new LinearAxis(component,this.Core, AxisNumber.Y, LinearAxisType.NumericData);
					break;
			}

			if (chartType == ChartType.StackAreaChart)
			{	
				// Stacked area charts draw no axis lines, and every other type draws both.
				Xaxis.lineVisible = false;
				Yaxis.lineVisible = false;	
			} 
			else
			{
				Xaxis.lineVisible = true;
				Yaxis.lineVisible = true;	
			}

			// The orientation style is added here in every case, whatever axis class was chosen
			// above.
			Xaxis.AddStyle(AxisStyle.OrientationHorizontal);
			Yaxis.AddStyle(AxisStyle.OrientationVertical);

			// make sure UI appearances are using the correct label formating to match the charttype.
			ResetAxisLabelFormat();
		}

		// helper function which forces the UI label formatting based on the chart type.
		public void ResetAxisLabelFormat()
		{
			AxisAppearance appearance = (AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.AxisPrimaryCategory);
			if ( null != appearance )
			{
				// Updates are paused while both format strings change. This lets them change
				// together rather than as two separate updates.
				appearance.SetNoUpdate(true);

				// Copies the new axis formats into the appearance. The label format in the UI then
				// matches the chart type that was just set.
				appearance.Labels.ItemFormatString = Xaxis.itemLabelFormat;
				appearance.Labels.SeriesFormatString = Xaxis.seriesLabelFormat;

				// Resets the x-axis, as set earlier as Column 0 in the table, and shows the label in MM-dd-yy format
				if ( chartType == ChartType.FinancialChart )
				{	
					appearance.Labels.ItemFormatString = Xaxis.itemLabelFormat;
				}
				appearance.SetNoUpdate(false);
			}

			appearance = (AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.AxisPrimaryValue);
			if ( null != appearance )
			{
				appearance.SetNoUpdate(true);

				appearance.Labels.ItemFormatString = Yaxis.itemLabelFormat;
				appearance.Labels.SeriesFormatString = Yaxis.seriesLabelFormat;

                appearance.SetNoUpdate(false);
			}
		}

		/// <summary>
		/// The plot area is what the axes leave of the grid: the vertical axis takes its extent on
		/// the left, the horizontal one its extent at the bottom.
		/// </summary>
		protected override void CalculateInnerBounds()
		{
			int left = Yaxis == null ? 0 : Yaxis.GetExtent(), bottom = Xaxis == null ? 0 : Xaxis.GetExtent();
			innerBounds = new Rectangle(outerBounds.X + left, outerBounds.Y, outerBounds.Width - left, outerBounds.Height - bottom);
		}

		/// <summary>
		/// Lays each axis along its edge of the plot area (left to right, bottom to top) with the
		/// data range and item spacing the chart layer draws with, then lets the axes draw.
		/// </summary>
		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph(scene);
			CalculateInnerBounds();
			Rectangle r = innerBounds;
			ChartAppearance ca = component.GetChartAppearance(chartType == ChartType.BarChart ? ChartAppearanceTypes.BarChart : ChartAppearanceTypes.ColumnChart);
			LayoutAxis(Xaxis, new Rectangle(r.X, r.Bottom, r.Width, outerBounds.Bottom - r.Bottom), new Point(r.Left, r.Bottom), new Point(r.Right, r.Bottom), r.Top, r.Bottom, ca);
			LayoutAxis(Yaxis, new Rectangle(outerBounds.X, r.Y, r.X - outerBounds.X, r.Height), new Point(r.Left, r.Bottom), new Point(r.Left, r.Top), r.Left, r.Right, ca);
			Xaxis.FillSceneGraph(scene);
			Yaxis.FillSceneGraph(scene);
		}

		private void LayoutAxis(Axis axis, Rectangle bounds, Point start, Point end, int span1, int span2, ChartAppearance ca)
		{
			axis.SetBounds(bounds);
			axis.SetData(data);
			axis.StartPoint = axis.axisLineStart = start;
			axis.EndPoint = axis.axisLineEnd = end;
			axis.Span1 = span1;
			axis.Span2 = span2;
			axis.DataMin = data.GetDataMin();
			axis.DataMax = data.GetDataMax();
			axis.AddStyle(AxisStyle.MathStyleLinear | AxisStyle.MajorTickVisible);
			if (ca is ColumnChartAppearance)
			{
				axis.interSeriesSpacing = ((ColumnChartAppearance)ca).SeriesSpacing;
				axis.interItemSpacing = ((ColumnChartAppearance)ca).ColumnSpacing;
			}
			else if (ca is BarChartAppearance)
			{
				axis.interSeriesSpacing = ((BarChartAppearance)ca).SeriesSpacing;
				axis.interItemSpacing = ((BarChartAppearance)ca).BarSpacing;
			}
		}
	}
}
