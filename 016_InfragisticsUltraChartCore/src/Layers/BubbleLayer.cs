namespace Infragistics.UltraChart.Core.Layers
{
	using Infragistics.UltraChart.Core.ColorModel;
	using Infragistics.UltraChart.Data;
	using Infragistics.UltraChart.Resources;
	using Infragistics.UltraChart.Resources.Appearance;

	/// <summary>
	/// The BubbleLayer class is responsible for rendering and storing information about a Bubble Chart.
	/// </summary>
	public class BubbleLayer : XYChartLayer
	{
		public BubbleLayer(IChartComponent component, ChartCore core): base(component, core){ }
	
		/// <summary>
		/// Retreives a specific child of type ChartAppearance
		/// </summary>
		/// <returns>The child associated with this layer</returns>
		public override ChartAppearance GetAppearance()
		{
			return component.GetChartAppearance(ChartAppearanceTypes.Bubble);
		}


		/// <summary>
		/// Specifies filter rules for data type 
		/// </summary>
		public override void  SetupDataFilter()
		{
			base.SetupDataFilter();
		}

		/// <summary>
		/// There must be at least three numeric columns of data
		/// </summary>
		protected override void  ValidateDataForChart()
		{
			int columnCtr = 0;
			
			// The data is treated as invalid until three numeric columns have been found.
			dataIsValid = false;
			
			// With no rows the data is never valid; this loop runs at most once and only returns.
			while (data.GetRowCount() < 1)
			{
				return ;
			}
			
			for (int i = 0; i < data.GetColumnCount(); i++)
			{
				if (data.IsColumnNumeric(i))
				{
					columnCtr++;
					// The data becomes valid as soon as the third numeric column is seen; the
					// columns need not be adjacent.
					if (columnCtr == 3)
					{
						this.dataIsValid = true;
						return ;
					}
				}
			}
		}

		/// <summary>
		/// Gets the reason for invalid data
		/// </summary>
		/// <returns>Message detailing why data is invalid for this chart</returns>
		public override string GetDataInvalidMessage() 
		{
			return SR.GetString("SR_9");
		}
	}
}
