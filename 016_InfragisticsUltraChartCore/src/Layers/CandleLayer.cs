namespace Infragistics.UltraChart.Core.Layers
{
	using System;
	using System.Drawing;
	using Infragistics.UltraChart.Core.ColorModel;
	using Infragistics.UltraChart.Core.Primitives;
	using Infragistics.UltraChart.Data;
	using Infragistics.UltraChart.Resources;
	using Infragistics.UltraChart.Resources.Appearance;
	using Infragistics.UltraChart.Shared.Styles;
	
	/// <summary>
	/// CandleLayer is the class responsible for rendering and storing information for a Candle chart.
	/// </summary>
	public class CandleLayer : ChartLayer
	{
		public CandleLayer(IChartComponent component, ChartCore core) : base(component, core){ }
		
		/// <summary>
		/// Retreives a specific child of type ChartAppearance
		/// </summary>
		/// <returns>The child associated with this layer</returns>
		public override ChartAppearance GetAppearance( )
		{
			return component.GetChartAppearance( ChartAppearanceTypes.CandleChart );
		}


		/// <summary>
		/// Fills the scene graph with the appearance for a Candle chart.
		/// </summary>
		/// <param name="scene">Scene graph to fill</param>
		public override void FillSceneGraph( SceneGraph scene )
		{
			base.FillSceneGraph( scene );
			CandleChartAppearance ca = (CandleChartAppearance) GetAppearance( );

      // One price scale spans columns 1 to 4 (open, high, low, close), so candles and wicks share
      // a single axis.
      double min = Math.Min ( Math.Min( data.GetDataMinColumn( 1 ),  data.GetDataMinColumn( 2 ) ), Math.Min( data.GetDataMinColumn( 3 ),  data.GetDataMinColumn( 4 ) ) );
      double max = Math.Max ( Math.Max( data.GetDataMaxColumn( 1 ),  data.GetDataMaxColumn( 2 ) ), Math.Max( data.GetDataMaxColumn( 3 ),  data.GetDataMaxColumn( 4 ) ) );
      // Each row gets an equal share of the width, less two pixels; the candle body takes half of
      // that share.
      int itemWidth = ( int ) Axis.SetDataItemWidth ( data.GetRowCount(), 1, 0, 0, outerBounds.Width - 2 );

      // Volume in column 5 uses its own scale, separate from the price scale.
      double yMin = data.GetDataMinColumn( 5 );
      double yMax = data.GetDataMaxColumn( 5 );
      
      Box box2;

      double candleHeight = 0;
		
		// for each dataitem
      for ( int i = 0; i < data.GetRowCount(); i++ )
      {		
        double openValue = data.GetValue( i, 1 );
        double closeValue = data.GetValue( i, 4 );
        // Shifted a quarter of the slot width so that the half-width body sits centred in its
        // slot.
        int  drawOrd = Axis.SetDataItemLinear ( data.GetRowCount(), 1, 0, 0, outerBounds.Width, i ) + itemWidth / 4;

        Point min2 = new Point ( outerBounds.X + drawOrd, outerBounds.Y + outerBounds.Height );
        Point max2 = new Point ( outerBounds.X + drawOrd, outerBounds.Y );

        Point open = Axis.DataToPointLinearVertical( min, max, min2, max2, openValue );
        Point close = Axis.DataToPointLinearVertical( min, max, min2, max2, closeValue );

        Box box;

        // if close is greater than open, plot the
        // positive color and vice versa for open
        // greater than close
        if ( closeValue > openValue )
        {
          // A flat candle is given a height of one pixel so that it stays visible.
          candleHeight = Math.Abs ( close.Y - open.Y );
          if ( candleHeight == 0 )
            candleHeight = 1;
          // When the close is higher it sits higher on screen, so the box starts at the close
          // point and runs down to the open.
          box = new Box ( close, itemWidth / 2,  ( int ) candleHeight);
          box.fillColor = Color.FromArgb(  
						( int ) colorModel.GetAlpha()	, ca.PositiveRangeColor ) ;
        }
        else
        {
          candleHeight = Math.Abs ( close.Y - open.Y );
          if ( candleHeight == 0 )
            candleHeight = 1;
          box = new Box( open, itemWidth / 2, ( int ) candleHeight  );
          box.fillColor = Color.FromArgb( 
						 ( int ) colorModel.GetAlpha()	, ca.NegativeRangeColor ) ;
        }
				
				// The outline colour is always the one for cell (0,0) with value 0, the same for
				// every candle.
				box.drawColor = colorModel.GetOutlineColor( 0, 0, 0 );
				box.hitMe = true;
				box.row = i;
				box.column = 1;

        if ( ca.VolumeVisible )
        {
          double volValue = data.GetValue( i, 5 );
          Point v = Axis.DataToPointLinearVertical( yMin, yMax, min2, max2, volValue );
          // The volume bar is moved left by a quarter of the slot width to sit in line with the
          // body, and it always reaches down to the bottom edge.
          v.X -= itemWidth /4;
          box2 = new Box ( v, itemWidth/2, outerBounds.Y + outerBounds.Height - v.Y - 1 );
          box2.drawColor = colorModel.GetOutlineColor( 0, 0, 0 );
          box2.fillColor = Color.FromArgb( ( int ) colorModel.GetAlpha()	, ca.VolumeColor ) ;
          box2.hitMe = true;
          box2.row = i;
          box2.column = 1;
          box2.Value = volValue;
          scene.Add ( box2 );
        }
        if ( ca.HighLowVisible )
        {
          // draw the line for the wick
          min2 = new Point ( outerBounds.X + drawOrd + itemWidth/4, outerBounds.Y + outerBounds.Height );
          max2 = new Point ( outerBounds.X + drawOrd + itemWidth/4, outerBounds.Y );

          double highValue = data.GetValue( i, 2 );
          double lowValue = data.GetValue( i, 3 );

          Point high = Axis.DataToPointLinearVertical( min, max, min2, max2, highValue );
          Point low = Axis.DataToPointLinearVertical( min, max, min2, max2, lowValue );

          Line l = new Line( high, low );
          l.drawColor = Color.FromArgb(  ( int ) colorModel.GetAlpha()	, ca.WickColor );
          l.drawThickness = ca.WickThickness;
          l.hitMe = true;
          l.row = i;
          l.column = 1;
          l.Value = "high: " + highValue.ToString( "###0.00" ) + "low: " + lowValue.ToString( "###0.00" );
          scene.Add ( l );
        }
				// The body is added only when open and close differ, so a flat candle is never
				// drawn despite its one-pixel height.
				if ( ca.OpenCloseVisible && openValue != closeValue)
				{
					box.Value = "open: " + openValue.ToString("###0.00") + "close: " + closeValue.ToString("###0.00");
				  	scene.Add(box);
				}
			}
		}


		/// <summary>
		/// Determines which settings on chart appearance are valid for this chart based
		/// on the status of the data.
		/// </summary>
		protected override void  ValidateDataForChart()
		{
      base.ValidateDataForChart ();
          // Valid data needs at least six columns: a date in column 0, then open, high, low, close
          // and volume, all numeric, with at least one row and with rows and columns not swapped.
          dataIsValid = data != null && data.GetColumnCount() > 5 &&
            data.GetRowCount() > 0 &&
            data.IsColumnDateTime( 0 ) &&
            data.IsColumnNumeric( 1 ) &&
            data.IsColumnNumeric( 2 ) &&
            data.IsColumnNumeric( 3 ) &&
            data.IsColumnNumeric( 4 ) &&
            data.IsColumnNumeric( 5 ) &&
            !( ( DataAppearance ) component.GetChartAppearance( ChartAppearanceTypes.Data ) ).SwapRowsAndColumns;
		}


		/// <summary>
		/// Gets the reason for invalid data
		/// </summary>
		/// <returns>Message detailing why data is invalid for this chart</returns>
		public override string GetDataInvalidMessage() 
		{
      return SR.GetString("SR_10");
    }


		/// <summary>
		/// Specifies filter rules for data type 
		/// </summary>
		public override void SetupDataFilter()
		{
			base.SetupDataFilter();
			Infragistics.UltraChart.Data.IChartDataFilter filteredData = ( Infragistics.UltraChart.Data.IChartDataFilter )data;
			if ( filteredData == null )
				return;
			// set up the data filter on the column
      filteredData.IncludeColumn( 0, true );
		}
	}
}
