namespace Infragistics.UltraChart.Core.Layers
{
	using System.Drawing;

	using Infragistics.UltraChart.Resources.Appearance;
	using Infragistics.UltraChart.Shared.Styles;

	using Infragistics.UltraChart.Core.Primitives;

	/// <summary>
	/// Draws one polyline per data row. Columns are spread across the layer's outer bounds, and
	/// values are mapped between the data minimum and maximum.
	/// </summary>
	public class LineLayer : ChartLayer
	{
		/// <summary>
		/// Constructor.
		/// </summary>
		/// <param name="component">A chart component.</param>
		/// <param name="core">Chart core.</param>
		public LineLayer(Infragistics.UltraChart.Resources.IChartComponent component, ChartCore core)
			: base(component,core)
		{
		}


		/// <summary>
		/// This method return the message to display if the data is not a valid chart type.
		/// </summary>
		public override string GetDataInvalidMessage()
		{
			return SR.GetString("SR_14");
		}
		public override  Infragistics.UltraChart.Resources.Appearance.ChartAppearance GetAppearance()
		{
            return component.GetChartAppearance(ChartAppearanceTypes.Linear);
		}

		/// <summary>
		/// Fills the scene graph with the primitives.
		/// </summary>
		/// <param name="scene">The scene graph.</param>
		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph (scene);
			
			// The cast throws InvalidCastException if the linear appearance is not a
			// LineChartAppearance.
			LineChartAppearance appLine		= (LineChartAppearance)GetAppearance();

			// get the data dimensions for translating data to points
			double Y_Min = this.data.GetDataMin();
			double Y_Max = this.data.GetDataMax();

			// The point mapping uses the top-left and bottom-right corners of the outer bounds.
			Point Start = this.outerBounds.Location;
			Point End	= new Point(this.outerBounds.Right, this.outerBounds.Bottom);

			int row_count = this.data.GetRowCount();
			int column_count = this.data.GetColumnCount();

			// A single column still gets two points, so its row draws as a segment. With zero
			// columns each row gets an empty point array.
			int realcolumn_count = (column_count==1) ? 2 : column_count;
			
			double val = 0;
			for(int r=0; r<row_count; r++)
			{
				DataPoint[] points = new DataPoint[realcolumn_count];
				int c;
				for(c=0; c<column_count; c++)
				{
					// set the point info for hit testing
					val = data.GetValue(r,c);
					// Column indices are mapped over 0..column_count-1, so with 5 columns the
					// indices 0 to 4 span Start to End.
					points[c] = new DataPoint (Axis.DataToPointLinearPlane ( 0, column_count-1,	// we're dividing the points in the column_count-1 To account for all the row and coloumn points. 
						Y_Min, Y_Max,
						Start,End, 
						c, val ));

					points [c].row = r;
					points [c].column = c;
					// Each point carries its row, column and value so a click on it can be traced
					// back to the data cell.
					points [c].hitMe = true;		
					points[c].Value = data.GetValue(r,c);


					// The extra point uses the range 0..1 at index 1 with the same value, giving a
					// flat line. It reports column 0 for hit testing.
					if (column_count == 1) {
						points[1] = new DataPoint ( Axis.DataToPointLinearPlane(0,column_count, 
							Y_Min, Y_Max,
							Start,End, 
							1, val ) );

						points [1].row = r;
						points [1].column = c;
						points [1].hitMe = true;							
						points[1].Value = val;

					} 

				}

				// initialize the line which will connect the plotted points
				LineStyle lineStart_AP = new LineStyle ( appLine.StartStyle, appLine.EndStyle, appLine.DrawStyle );
				lineStart_AP.MidPointAnchors = appLine.MidPointAnchors;
				Polyline line = new Polyline ( points, lineStart_AP );

				line.drawThickness = appLine.Thickness;
				// Colors are chosen per row only, so every point of a row shares one outline and
				// fill color.
				line.drawColor = this.colorModel.GetOutlineColor ( r, 0, 0);
				line.fillColor = this.colorModel.GetFillColor (r,0, 0);
				line.lineStyle = new LineStyle ( appLine.StartStyle, appLine.EndStyle, appLine.DrawStyle );
				line.lineStyle.MidPointAnchors = appLine.MidPointAnchors;

				scene.Add ( line );
			}
		}
	}
}
