namespace Infragistics.UltraChart.Core.Layers
{
	using System;
	using System.Drawing;
	
	using Infragistics.UltraChart.Core.ColorModel;
	using Infragistics.UltraChart.Core.Primitives;
	using Infragistics.UltraChart.Data;
	using Infragistics.UltraChart.Resources;
	using Infragistics.UltraChart.Resources.Appearance;
	
	/// <summary>
	/// BarLayer is the class responsible for rendering and storing information regard a chart of type Bar.
	/// </summary>
	public class BarLayer : ChartLayer
	{
		public BarLayer(IChartComponent component, ChartCore core) : base(component, core){ }


		/// <summary>
		/// Retreives a specific child of type ChartAppearance
		/// </summary>
		/// <returns>The child associated with this layer</returns>
		public override ChartAppearance GetAppearance( )
		{
			return component.GetChartAppearance( ChartAppearanceTypes.Bar );
		}

		
		/// <summary>
		/// Queries the data for whether it can be plotted as a bar chart.
		/// </summary>
		/// <returns>The reason for data being invalid or empty string</returns>
		public override string GetDataInvalidMessage( ) 
		{
			return SR.GetString("SR_8");
		}


		/// <summary>
		/// Fills the scene graph with primitives that represent the bar chart.
		/// </summary>
		/// <param name="scene">The scene graph to fill</param>
		public override void FillSceneGraph(SceneGraph scene) 
		{ 
			
			base.FillSceneGraph(scene);

			// grab appearance attributes
			//
			BarChartAppearance ca = ( BarChartAppearance )GetAppearance( );
			
			// The larger of SeriesSpacing and BarSpacing becomes the gap used between row groups,
			// so the gap between rows is never smaller than the gap between bars.
			int iMaxSpacing = ca.SeriesSpacing;
			
			// spacing
			int iSeriesSpacing = ca.BarSpacing;
			if (iSeriesSpacing > iMaxSpacing)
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
            // Baseline the bars grow from: zero when the data spans both signs, otherwise the end
            // of the range nearest zero. For data 5..20 the baseline is 5, and for -20..-5 it is
            // -5.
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
            Point P0 = Axis.DataToPointLinearHorizontal(
                dataMin, 
                dataMax, 
                new Point(outerBounds.X, outerBounds.Y), 
                new Point(outerBounds.X + outerBounds.Width, outerBounds.Y), 
                dataZero);

            int itemIndex = 0;
			
			// compute item width
			double dWidth = Axis.SetDataItemWidth( iRowCount*iColCount, iColCount, iMaxSpacing, iSeriesSpacing, outerBounds.Height );
			// Rounded up so integer bar heights do not leave gaps; the one-pixel trim below keeps
			// neighbouring bars from overlapping.
			dWidth = Math.Ceiling(dWidth);

			// Vertical ordinate of the previously placed bar, carried across rows; -1 means no bar
			// has been placed yet.
			int lastOrd = -1;
			int offset = 0;
			for( int i = 0; i < data.GetRowCount(); i++ )
			{
			    int actOrd = 0;
				// Columns run from last to first, so the first bar placed in a row is the one
				// lowest on the axis.
				for( int j = data.GetColumnCount() - 1; j >= 0; j-- )
				{
					offset = 0;
					fItemData = ( float )data.GetValue( i, j );
					
					itemIndex = i * data.GetColumnCount() + j;
					
					// The bar end is mapped on the bottom edge, but only its X is kept; Y is
					// replaced by the slot ordinate below.
					Point P = Axis.DataToPointLinearHorizontal(data.GetDataMin(),
						data.GetDataMax(), 
						new Point(outerBounds.X, outerBounds.Y + outerBounds.Height), 
						new Point(outerBounds.X + outerBounds.Width, outerBounds.Y + outerBounds.Height ), fItemData);
					actOrd = Axis.SetDataItemLinear(iRowCount*iColCount, iColCount, iMaxSpacing, iSeriesSpacing, outerBounds.Height, itemIndex);
					P.Y = actOrd + outerBounds.Y;
					Box b;
                    if ( fItemData > 0 )
                    {
						int wD = (int)dWidth;
						// When this bar would reach past the previous bar's ordinate, one pixel is
						// dropped from its height so that adjacent bars do not share an edge.
						if (P.Y + dWidth > lastOrd)
							wD--;
                        // Positive values run right from the baseline, so the width is the value's
                        // X minus the baseline X.
                        b = new Box( new Point( P0.X, P.Y ), P.X - P0.X, wD );
                    }
                    else
                    {
						int wD = (int)dWidth;
						if (P.Y + dWidth > lastOrd)
							wD--;
                        // Zero and negative values start at the value's X and run right up to the
                        // baseline; offset is always zero here.
                        b = new Box( new Point( P.X, P.Y ), P0.X - P.X + offset, wD );
                    }
					// Remembered for the overlap test on the next bar.
					lastOrd = P.Y;
					b.drawColor = colorModel.GetOutlineColor( i, j, fItemData );
					b.fillColor = colorModel.GetFillColor( i, j, fItemData );
					b.row = i;
					b.column = j;
					b.hitMe = true;
					b.Value = fItemData;
					b.orientation = Box.BoxOrientation.Horizontal;
					scene.Add( b );
				}
			}
		}
	}
}
