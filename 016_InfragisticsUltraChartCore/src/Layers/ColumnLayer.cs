namespace Infragistics.UltraChart.Core.Layers
{
	using System.Drawing;

	using Infragistics.UltraChart.Core.ColorModel;
	using Infragistics.UltraChart.Core.Primitives;
	using Infragistics.UltraChart.Data;
	using Infragistics.UltraChart.Resources;
	using Infragistics.UltraChart.Resources.Appearance;
	
	/// <summary>
	/// ColumnLayer is the class responsible for rendering and storing information about a 
	/// Column chart.
	/// </summary>
	public class ColumnLayer : ChartLayer
	{
		public ColumnLayer(IChartComponent component, ChartCore core) : base(component, core){ }
	
		/// <summary>
		/// Retreives a specific child of type ChartAppearance
		/// </summary>
		/// <returns>The child associated with this layer</returns>
		public override ChartAppearance GetAppearance( )	
		{
			return component.GetChartAppearance( ChartAppearanceTypes.Column );
		}


		/// <summary>
		/// Queries the data for whether it can be plotted as a column chart.
		/// </summary>
		/// <returns>The reason for data being invalid or empty string</returns>
		public override string GetDataInvalidMessage() 
		{
			return SR.GetString("SR_12");
		}


		/// <summary>
		/// Fills the scene graph with primitives that represent the Column chart.
		/// </summary>
		/// <param name="scene">The scene graph to fill</param>
		public override void FillSceneGraph(SceneGraph scene) 
		{ 
			
			base.FillSceneGraph(scene);

			// grab appearance attributes
			//
			ColumnChartAppearance ca = ( ColumnChartAppearance )GetAppearance( );
			
			// The larger of SeriesSpacing and ColumnSpacing becomes the gap between row groups.
			int iMaxSpacing = ca.SeriesSpacing;
			
			// spacing
			int iSeriesSpacing = ca.ColumnSpacing;
			if (iMaxSpacing < iSeriesSpacing)
			{
				iMaxSpacing = iSeriesSpacing;
			}
			
			float fItemData;
			int iRowCount = data.GetRowCount();
			int iColCount = data.GetColumnCount();

			// find the min value of the dataset
			double dataMin = data.GetDataMin();

			// find the max value of the dataset
			double dataMax = data.GetDataMax();
			// Baseline the columns grow from: zero when the data spans both signs, otherwise the
			// end of the range nearest zero. For data 5..20 the baseline is 5.
			double dataZero = 0;

			// we need to find where zero is in relation to the min and max
			// values because we always want to start drawing lines from zero level.
			// Essentially what we need to do is find the biggest running value when following the trend of the data.
			if (dataMin*dataMax < 0)		// if min and max have different signs
				dataZero = 0;				// zero is the answer.
			else if (dataMax < 0)			// if max is negative
				dataZero = dataMax;			// max is the answer
			else if (dataMin > 0)			// if min is positive
				dataZero = dataMin;			// min is the answer


			// find where zero lands on the actual axis.
			Point P0 = Axis.DataToPointLinearVertical(
				dataMin, 
				dataMax, 
				new Point(outerBounds.X, outerBounds.Y + outerBounds.Height), 
				new Point(outerBounds.X, outerBounds.Y), 
				dataZero);

			int itemIndex = 0;
			
			// compute item width
			double dWidth = Axis.SetDataItemWidth( iRowCount*iColCount, iColCount, iMaxSpacing, iSeriesSpacing, outerBounds.Width );

			int offset;
			for( int i = 0; i < data.GetRowCount(); i++ )
			{
				for( int j = 0; j < data.GetColumnCount(); j++ )
				{
					offset = 0;
					fItemData = ( float )data.GetValue( i, j );

					itemIndex = i * data.GetColumnCount() + j;

					// Each cell gets its own slot across the width; its index runs row by row, so
					// the columns of one row sit next to each other.
					int xOrd = Axis.SetDataItemLinear( iRowCount*iColCount, iColCount, iMaxSpacing, iSeriesSpacing, outerBounds.Width, itemIndex );
					Point P = Axis.DataToPointLinearVertical(data.GetDataMin(),
						data.GetDataMax(), 
						new Point(outerBounds.X, outerBounds.Y + outerBounds.Height), 
						new Point(outerBounds.X, outerBounds.Y ), fItemData);
					P.X = xOrd + outerBounds.X;
					Box b;
                    // Positive values rise from the baseline, and the height is the baseline Y
                    // minus the value Y because screen Y grows downwards.
                    if ( fItemData > 0 )
                    {
                        
						b = new Box( P, (int)dWidth, P0.Y - P.Y );
                    }
                    else
                    {
                        
						// Zero and negative values hang down from the baseline; offset is always
						// zero here.
						b = new Box( new Point( P.X, P0.Y - offset), (int)dWidth, P.Y - P0.Y + offset );
                    }
					b.drawColor = colorModel.GetOutlineColor( i, j, fItemData );
					b.fillColor = colorModel.GetFillColor( i, j, fItemData );
					b.row = i;
					b.column = j;
					b.hitMe = true;
					b.Value = fItemData;
					b.orientation = Box.BoxOrientation.Vertical;
					scene.Add( b );
				}
			}
		}
	}
}
