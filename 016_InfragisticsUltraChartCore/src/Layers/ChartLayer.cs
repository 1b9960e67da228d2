#region Using directives
using System.Drawing;

using Infragistics.UltraChart.Core.ColorModel;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
#endregion  //Using directives

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// The 'meat and potatoes' of ChartLayers. All chart layers should derive from this class.
	/// This layer provides a framework for all 2d layers; 2D layers have functionality not strictly
	/// associated with general chart layers. For example, 2D charts are always associated with a Color Model.
	/// </summary>
	public abstract class ChartLayer : Layer 
	{
		protected IColorModel colorModel;
		protected bool dataIsValid = false;

		/// <summary>
		/// This constructor requires a reference to an IChartComponent.
		/// component referenced by a ChartLayer can be used to validate the color model that a chart
		/// layer is using. For example, it is verified to be 3D or not based on where it came from.
		/// </summary>
		/// <param name="component">A Chart can be any IChartComponent - UltraChart, or an Adapter.</param>
		/// <param name="chartcore">INTERNAL USE ONLY!</param>
		public ChartLayer(IChartComponent component, ChartCore chartcore) : base(component, chartcore) { }
        
		/// <summary>
		/// Sets the color model to be used by this chart layer. This color model must correspond
		/// to the appropriate color model type, 2D or 3D, as adapated by the Chart layer, and reflective
		/// of the Chart Component associated with this chart layer.
		/// </summary>
		/// <param name="clrMdl">The wanted color model.</param>
		public void SetColorModel(IColorModel clrMdl) 
		{
			this.colorModel = clrMdl;
		}

		/// <summary>
		/// Returns a reference to this layer current, and effective, color model.
		/// </summary>
		/// <returns>The current color model.</returns>
		public IColorModel GetColorModel() 
		{
			return this.colorModel;
		}

		/// <summary>
		/// Sets the data associated with this layer. This call will trigger a special method for
		/// IChartDataFilters. This called set up method will extract information about the underlying
		/// data object in the event this object provides special knowledge about its data object - i.e.
		/// labels that should be defined to comprise the category axis.
		/// </summary>
		/// <param name="data">The data that is to be used to drive this layer.</param>
		public override void SetData(IChartData data) 
		{
			base.SetData(data);
			if (data is ChartDataFilter) 
			{
				this.SetupDataFilter();
			}
		}

		/// <summary>
		/// This method is used to get information from the IChartData object and extract that information
		/// in a way that is pertinent to this instantiation of ChartLayer.
		/// </summary>
		public virtual void SetupDataFilter() 
		{
			// Reached from SetData only when the data is a ChartDataFilter. Assumes that type
			// implements IChartDataFilter, or the cast throws.
			IChartDataFilter dataFilter = (IChartDataFilter)this.data;
			if (dataFilter == null) 
				return;
			DataAppearance apr = (DataAppearance)this.component.GetChartAppearance(ChartAppearanceTypes.Data);
			dataFilter.ResetColumnList();
			IChartData raw = dataFilter.GetRawData();
			int maxCols = raw.GetColumnCount();
			bool labelsFound = false;
			// The first column that qualifies becomes the row label. An explicit label column
			// always wins. String columns are used only when no labels are set, and DateTime
			// columns when none has been found yet. Numeric columns are included or excluded
			// according to the data appearance.
			for (int i=0; i<maxCols; i++) 
			{ 
				if (this.data.GetUseRowLabels() && this.data.GetRowLabelsColumn() == i) 
				{
					raw.SetRowLabelsColumn(i);
					raw.SetUseRowLabels(true);
					labelsFound = true;
				} 
				else if (raw.IsColumnString(i)) 
				{
					if (!labelsFound && !this.data.GetUseRowLabels()) 
					{
						raw.SetRowLabelsColumn(i);
						raw.SetUseRowLabels(true);
						labelsFound = true;
					}
				} 
				else if (raw.IsColumnDateTime(i) && !labelsFound) 
				{
					raw.SetRowLabelsColumn(i);
					raw.SetUseRowLabels(true);
					labelsFound = true;
				} 
				else if (raw.IsColumnNumeric(i)) 
				{
					if (apr.IsColumnExcluded(i)) 
					{
						dataFilter.IncludeColumn(i, false);
					} else 
					{
						dataFilter.IncludeColumn(i, true);
					}
				}
			}
		}

		/// <summary>
		/// Fills the given scene graph with the primitives of this layer.
		/// </summary>
		/// <param name="scene"></param> 
		public override void FillSceneGraph(SceneGraph scene) 
		{ 
			base.FillSceneGraph(scene);
		}

		/// <summary>
		/// Validates that the data wanted for this chart is valid. If there is a minmum size of data
		/// that charts must have in order to be used for this layer, this would a valid place for
		/// that to be checked and flagged. It is strongly advised that any subclass overriden of this
		/// method call this method to ensure the data is valid on the minimum criteria.
		/// </summary>
		protected virtual void ValidateDataForChart() 
		{
			// A chart needs at least one row and one column. Anything smaller marks the layer
			// invalid rather than throwing.
			if (this.data.GetColumnCount() < 1 || this.data.GetRowCount() < 1) 
			{
				this.dataIsValid = false;
				return;
			}
			this.dataIsValid = true;
		}

		/// <summary>
		/// Chart layers must have valid data to be rendered. This method is the true final answer
		/// as to data validity for a chart layer.
		/// </summary>
		/// <returns></returns>
		public bool IsDataValidForChart() 
		{
			// Demo data skips validation and always counts as valid.
			if (this.data is ChartDemoData) 
			{
				return true;
			}
			// Validation is run again on every query, so changes to the data are reflected.
			this.ValidateDataForChart();
			return this.dataIsValid;
		}

		/// <summary>
		/// Chart layers use this method to determine what the text should be if it should come to
		/// pass that the data is invalid for a given layer. This messages is displayed when a chart
		/// really has no data to represent.
		/// </summary>
		/// <returns></returns>
		public override string GetDataInvalidMessage() 
		{
			return SR.GetString("SR_11");
		}
	}
}
