/*
 * Coordinates one chart. It owns a fixed set of layers (border, title, legend, 2D grid, 3D grid,
 * chart body, adornments), a color model, the current data and a scene graph of drawing
 * primitives. Setting ChartType swaps in the chart and legend layers for that type, rebuilds demo
 * data unless a data source is bound outside design mode, pushes data and colors into the layers
 * and lays them out again. SetSize and ResizeAllLayers nest each layer inside the inner bounds of
 * the one before it. DrawChart works only while the dirty flag is set: it refreshes data and color
 * model from the component's appearance objects, then refills the scene graph in a fixed layer
 * order. GetChartInfoFromPrimitive maps a hit primitive back to its row, column, value and labels.
 */
#region Using directives

using System;
using System.Drawing;
using System.Collections;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Shared.Events;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Data;

using Infragistics.UltraChart.Core.Layers;
using Infragistics.UltraChart.Core.ColorModel;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;


#endregion Using directives

namespace Infragistics.UltraChart.Core
{
	/// <summary>
	/// motherclass containing all layers and sizeinformation
	/// </summary>
	public class ChartCore
	{
        /// <summary>
        /// Static, so it is shared by every ChartCore. Each constructor clears it, so entries
        /// copied in through LabelHash by one instance are lost when another ChartCore is created.
        /// </summary>
        public static Hashtable Environment = new Hashtable();

		/// <summary>
		/// Backing field for ChartType. Assign through the property instead, because the setter
		/// also rebuilds the chart and legend layers.
		/// </summary>
		private ChartType					chartType;
		private SceneGraph					sceneGraph;
		/// <summary>
		/// The last size passed to SetSize. The ChartType setter reuses it to lay out newly created
		/// layers; it is zero until SetSize is first called.
		/// </summary>
		private int							componentWidth, componentHeight;
		/// <summary>
		/// DrawChart rebuilds the scene graph only while this is true and clears it before drawing.
		/// SetSize sets it again. It starts true so the first DrawChart draws.
		/// </summary>
		private bool						dirty			= true;

		/// <summary>
		/// Always a ChartDataFilter once CreateDemoData or SetupDataModel has run.
		/// GetChartInfoFromPrimitive and SetupDataModel cast it to IChartDataFilter.
		/// </summary>
		private IChartData                  data			= null;
        internal IChartComponent			component;

		/// <summary>
		/// Last hash given to LabelHash; its entries are also copied into Environment.
		/// </summary>
		private Hashtable					labelHash;

		private BorderLayer                 borderLayer;
		private TitleLayer					titleLayer;
		private GridLayer					gridLayer;
		private ChartLayer					chartLayer;
		private AdornmentLayer				adornLayer;
		/// <summary>
		/// Starts as a RandomColorModel. SetupColorModel replaces it when the color appearance is
		/// dirty, and hands the new model to the chart and legend layers.
		/// </summary>
		private IColorModel                 colorModel;
		/// <summary>
		/// The chart and legend layers are replaced on every ChartType assignment. The other layers
		/// live as long as this object.
		/// </summary>
		private LegendLayer					legendLayer;
		private ThreeDGridLayer				threeDGridLayer;

        /// <summary>
        /// Text that DrawChart shows instead of the chart when DataBind has not been called outside
        /// design mode. It is public, so callers may replace it.
        /// </summary>
        public string DataBindNotCalledMessage = SR.GetString("SR_18");

        /// <summary>
        /// Set by the ChartType setter. It chooses which grid layer ResizeAllLayers lays out and
        /// DrawChart draws.
        /// </summary>
        public bool Is3D = false;
		/// <summary>
		/// The order matters. The component must be stored, and the border, title, adornment and
		/// both grid layers must exist, before ChartType is assigned. The setter reads axis
		/// appearances from the component and calls SetDataIntoLayers and SetSize on those layers.
		/// </summary>
		public ChartCore( IChartComponent component )
		{
			this.component = component;

            // Clears the shared environment and seeds it with today's date and the current time.
            Environment.Clear();
            Environment[DefaultConstants.EnvTodayDate] = DateTime.Today;
            Environment[DefaultConstants.EnvTodayDatetime] = DateTime.Now;

            Environment["CORE_VERSION"] = ("1.00.4001.88");
            String versionType = "";
            versionType += "RELEASE ";
            versionType += "GAC_ABLE ";


            Environment["CORE_VERSION_TYPE"] = (versionType);

			sceneGraph		= new SceneGraph();
			colorModel		= new RandomColorModel();

			borderLayer		= new BorderLayer(component, this);

			titleLayer		= new TitleLayer(component, this);

			adornLayer		= new AdornmentLayer(component, this);

			// The gridLayer field is typed GridLayer but holds a TwoDGridLayer. The 3D grid is
			// kept separately, and both layers always exist.
			gridLayer		= new TwoDGridLayer(component, this); 
			threeDGridLayer = new ThreeDGridLayer(component, this);

			// Assigning through the property creates the column chart and legend layers, demo data
			// and a layout at the still zero size.
			ChartType		= ChartType.ColumnChart;
			gridLayer.SetChartType(ChartType.ColumnChart);

			CreateDemoData();
			SetDataIntoLayers(data);

			// Static strings used by the data classes. They are set after the demo data has
			// already been built.
			DataConstString.DataExcpText			= SR.GetString("SR_26");
			DataConstString.DemoColLabel			= SR.GetString("SR_24");
			DataConstString.DemoRowLabel			= SR.GetString("SR_25");

		}

		/// <summary>
		/// The setter copies every key of the new hash into the static Environment and overwrites
		/// keys that are already there. Keys from an earlier hash are not removed, and assigning
		/// null only clears the field.
		/// </summary>
		public Hashtable LabelHash
		{
			get	{ return this.labelHash;	}
			set	{ 
					this.labelHash = value;
					if(this.labelHash != null)
					{
						foreach(object key in labelHash.Keys)
						{
                            ChartCore.Environment[key] = labelHash[key];
						}
					}
					
				}
		}

        /// <summary>
        /// The setter reads the axis appearances first, builds the layer pair for the new type and
        /// regenerates data. It then configures the grid that matches the dimension, wires the
        /// color model and legend, and finally lays everything out again with the stored size.
        /// </summary>
        public ChartType ChartType
		{
			get	{ return this.chartType;	}
			set	
				{ 
					// The old type is kept so the 3D cases reset the axis label formats only when
					// switching in from a different type. Assigning the same 3D type again keeps
					// formats the user changed.
					ChartType oldchartType	= this.chartType;
					this.chartType	= value;

					// Despite its name, turnonZeroLine is used only as the per-row color flag
					// passed to a SimpleColorModel below. turnOnGrid controls the visibility of
					// whichever grid matches the chart type.
					bool turnonZeroLine		= false;
					bool turnOnGrid			= true;

                    // Fetched up front for every type, but only the 3D cases write to these
                    // appearances.
                    AxisAppearance xAppearance = (AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.PrimaryXAxis);
                    AxisAppearance x2Appearance = (AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.SecondaryXAxis);
                    AxisAppearance y2Appearance = (AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.SecondaryYAxis);

					switch( chartType )
					{
                        case ChartType.AreaChart:
                            chartLayer = new AreaLayer(component, this);
                            legendLayer = new DiscreteColorLegendLayer(component, this);
                            turnonZeroLine = true;
                            Is3D = false;
                            break;
                        case ChartType.BarChart:
                            chartLayer = new BarLayer(component, this);
                            legendLayer = new DiscreteColorLegendLayer(component, this);
                            Is3D = false;
                            break;
                        case ChartType.ColumnChart:
                            chartLayer = new ColumnLayer(component, this);
                            legendLayer = new DiscreteColorLegendLayer(component, this);
                            Is3D = false;
                            break;
                        case ChartType.HeatMapChart:
                            chartLayer = new HeatMapLayer(component, this);
                            legendLayer = new IconLegendLayer(component, this);
                            Is3D = false;
                            break;
                        case ChartType.LineChart:
                            chartLayer = new LineLayer(component, this);
                            legendLayer = new DiscreteColorLegendLayer(component, this);
                            turnonZeroLine = true;
                            Is3D = false;
                            break;
                        case ChartType.PieChart:
                            chartLayer = new PieLayer(component, this);
                            legendLayer = new DiscreteColorLegendLayer(component, this);
                            turnonZeroLine = true;
                            turnOnGrid = false;
                            Is3D = false;
                            break;
                        case ChartType.BubbleChart:
                            chartLayer = new BubbleLayer(component, this);
                            legendLayer = new IconLegendLayer(component, this);
                            turnonZeroLine = true;
                            Is3D = false;
                            break;
                        case ChartType.ScatterChart:
                            chartLayer = new ScatterLayer(component, this);
                            legendLayer = new IconLegendLayer(component, this);
                            turnonZeroLine = true;
                            Is3D = false;
                            break;
                        case ChartType.Heatmap3DChart:
                            chartLayer = new Heatmap3DLayer(component, this);
                            legendLayer = new IconLegendLayer(component, this);
                            Is3D = true;
                            turnOnGrid = true;

                            if (oldchartType != ChartType.Heatmap3DChart)
                            {
                               // The heatmap uses item labels on both X axes and a data value with
                               // two decimals on the secondary Y axis. FillLineChart_3D,
                               // FillColumnChart_3D and FillAreaChart_3D use the same formats.
                               xAppearance.Labels.ItemFormatString = "<ITEM_LABEL>";
                               x2Appearance.Labels.ItemFormatString = "<ITEM_LABEL>";
                               y2Appearance.Labels.ItemFormatString = "<DATA_VALUE:00.00>";
                            }   
                            break;
                        case ChartType.FillBarChart_3D:
                            chartLayer = new Bar3DLayer(component, this);
                            legendLayer = new DiscreteColorLegendLayer(component, this);
                            turnonZeroLine = true;
                            Is3D = true;
                            turnOnGrid = true;

                            if ( oldchartType != ChartType.FillBarChart_3D )
                            {
                                // Unlike the other 3D types, the bar chart puts the data value
                                // format on the secondary X axis and the item label on the
                                // secondary Y axis.
                                x2Appearance.Labels.ItemFormatString = "<DATA_VALUE:00.00>";
                                xAppearance.Labels.ItemFormatString = "<ITEM_LABEL>";
                                y2Appearance.Labels.ItemFormatString = "<ITEM_LABEL>";
                            }
                            break;
                        case ChartType.FillLineChart_3D:
                            chartLayer = new Line3DLayer(component, this);
                            legendLayer = new DiscreteColorLegendLayer(component, this);
                            turnonZeroLine = true;
                            Is3D = true;
                            turnOnGrid = true;

                            if ( oldchartType != ChartType.FillLineChart_3D )
                            {
                                xAppearance.Labels.ItemFormatString = "<ITEM_LABEL>";
                                x2Appearance.Labels.ItemFormatString = "<ITEM_LABEL>";
                                y2Appearance.Labels.ItemFormatString = "<DATA_VALUE:00.00>";
                            }
                            break;
                        case ChartType.FillColumnChart_3D:
                            chartLayer = new Column3DLayer(component, this);
                            legendLayer = new DiscreteColorLegendLayer(component, this);
                            turnonZeroLine = true;
                            Is3D = true;
                            turnOnGrid = true;

                            if ( oldchartType != ChartType.FillColumnChart_3D )
                            {
                                xAppearance.Labels.ItemFormatString = "<ITEM_LABEL>";
                                x2Appearance.Labels.ItemFormatString = "<ITEM_LABEL>";
                                y2Appearance.Labels.ItemFormatString = "<DATA_VALUE:00.00>";
                            }
                            break;
                        case ChartType.StackPieChart_3D:
                            chartLayer = new Pie3DLayer(component, this);
                            legendLayer = new DiscreteColorLegendLayer(component, this);
                            turnonZeroLine = true;
                            Is3D = true;
                            turnOnGrid = false;
                            break;
                        case ChartType.FillAreaChart_3D:
                            chartLayer = new Area3DLayer(component, this);
                            legendLayer = new DiscreteColorLegendLayer(component, this);
                            turnonZeroLine = true;
                            Is3D = true;
                            turnOnGrid = true;

                            if ( oldchartType != ChartType.FillAreaChart_3D )
                            {
                                xAppearance.Labels.ItemFormatString = "<ITEM_LABEL>";
                                x2Appearance.Labels.ItemFormatString = "<ITEM_LABEL>";
                                y2Appearance.Labels.ItemFormatString = "<DATA_VALUE:00.00>";
                            }
                            break;
                        case ChartType.CandleChart:
                            chartLayer = new CandleLayer(component, this);
                            legendLayer = new CandleLegendLayer(component, this);
                            Is3D = false;
                            break;
						// Any unlisted type gets a column layer. The legend layer is not replaced,
						// so the previous type's legend stays.
						default:
							chartLayer = new ColumnLayer(component, this);
                            Is3D = false;
							break;
					}
                    // Only a SimpleColorModel receives the per-row flag. With any other model the
                    // flag is dropped.
                    if (colorModel is SimpleColorModel)
                    {
                        ((SimpleColorModel)colorModel).SetColorByRow(turnonZeroLine);
                    }

					// The new layers have no data yet. Demo data is rebuilt in the shape the new
					// type needs, or the existing data is kept when a data source is bound outside
					// design mode, and then it is pushed to all layers.
					CreateDemoData();
					SetDataIntoLayers(data);

					// Only the grid matching the dimension gets the new type and visibility. The
					// other grid keeps its earlier settings.
					if (Is3D)
					{
						threeDGridLayer.SetChartType(chartType);
						threeDGridLayer.SetVisible(turnOnGrid);					
					}
					else
					{
						gridLayer.SetChartType(chartType);
						gridLayer.SetVisible(turnOnGrid);
					}					

					// The fresh layers need the current color model. The legend must also
					// reference the new chart layer, or it would still describe the discarded one.
					chartLayer.SetColorModel(colorModel);
					legendLayer.SetColorModel(colorModel);

					legendLayer.SetChart(chartLayer);
					// Lays out the new layers, which have no bounds yet, and marks the chart dirty
					// through SetSize.
					SetSize(componentWidth, componentHeight);
				}
		}

		/// <summary>
		/// Returns the field itself, so changes made through it are seen by the layers on the next
		/// draw.
		/// </summary>
		public IChartData GetCurrentDataRef()
		{
			return data;
		}

		public SceneGraph SceneGraph
		{
			get { return sceneGraph; }
		}

		public bool Dirty
		{
			set	{	dirty = value;		}
			get	{	return  dirty;		}	
		}

		/// <summary>
		/// Feeds the same data object to every data consumer. Both grids receive it whatever Is3D
		/// is. The title and border layers get no data, and adornments are cleared each time new
		/// data is set.
		/// </summary>
		protected void SetDataIntoLayers(IChartData data)
		{
			chartLayer.SetData(data);
			legendLayer.SetData(data);
			colorModel.SetData(data);
			gridLayer.SetData(data);
			threeDGridLayer.SetData(data);
			adornLayer.Clear();
		}


		public ChartLayer GetChartLayer()		
		{
			return chartLayer;		
		}
		public TitleLayer GetTitleLayer()		
		{
			return titleLayer;		
		}
		public BorderLayer GetBorderLayer()		
		{
			return borderLayer;		
		}
		public GridLayer GetGridLayer()
		{
			return this.gridLayer;		
		}
		public ThreeDGridLayer GetGrid3DLayer()
		{
			return this.threeDGridLayer;		
		}
		public LegendLayer GetLegendLayer()
		{
			return this.legendLayer;		
		}
		public AdornmentLayer GetAdornmentLayer()
		{
			return this.adornLayer;		
		}
		public IColorModel GetIColorModel()
		{
			return this.colorModel;		
		}
		/// <summary>
		/// Sets the size of the control.
		/// </summary>
		/// <param name="width">Control width in pixels.</param>
		/// <param name="height">Control height in pixels.</param> 
		public void SetSize(int width, int height)
		{
			// Stores the size so later ChartType changes can reuse it. Setting dirty makes the
			// next DrawChart rebuild the scene graph.
			componentWidth	= width;
			componentHeight = height;
			this.dirty = true;
		
			ResizeAllLayers();
		}

		/// <summary>
		/// Lays out from the outside in. Each visible layer is given the current rectangle, and its
		/// inner bounds become the rectangle for the next layer. The chart and adornment layers
		/// finally share what is left. Hidden legend and grid layers take no space.
		/// </summary>
		public void ResizeAllLayers()
		{
			Rectangle r;

			//  CoreBounds is main layout
			borderLayer.SetBounds(0, 0, componentWidth, componentHeight);
			r = borderLayer.GetInnerBounds();

			titleLayer.SetBounds(r);
			r = titleLayer.GetInnerBounds();

			if (legendLayer.IsVisible())
			{
				legendLayer.SetBounds(r);
				r = legendLayer.GetInnerBounds();
			}

			if (Is3D)
			{ // 3D
				if (threeDGridLayer.IsVisible())
				{
					threeDGridLayer.SetBounds(r);
					r = threeDGridLayer.GetInnerBounds();
				}
			}
			else
			{ //2d
				if (gridLayer.IsVisible())
				{
					// The primary X font reserves space at the top and the secondary X font at the
					// bottom, each at three quarters of the height of an "M".
					AxisAppearance x1a = (AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.PrimaryXAxis);
					AxisAppearance x2a = (AxisAppearance)component.GetChartAppearance(ChartAppearanceTypes.SecondaryXAxis);

					// Example: if "M" measures 16 px high in both fonts, each height is (int)(16 *
					// 0.75) = 12. The grid rectangle then moves down 12 px and loses 24 px of
					// height.
					int topLabelHeight = (int)(Core.Util.Platform.GetStringSizePixels("M", x1a.Labels.Font).Height * 0.75);
					int bottomLabelHeight = (int)(Core.Util.Platform.GetStringSizePixels("M", x2a.Labels.Font).Height * 0.75);

					// The top is pushed down by the primary X label height. The height is also reduced
					// by the secondary X label height.
					r = new Rectangle(r.X, r.Y+topLabelHeight, r.Width, r.Height-topLabelHeight-bottomLabelHeight);

					gridLayer.SetBounds(r);
					r = gridLayer.GetInnerBounds();
				}
			}

			// Both layers get the same rectangle, so adornments cover exactly the plotted area.
			chartLayer.SetBounds(r);
			adornLayer.SetBounds(r);
		}


		/// <summary>
		/// Returns without touching data when a data source is set and the component is not in
		/// design mode. Otherwise it builds random data shaped for the current chart type and wraps
		/// it in a ChartDataFilter. A new Random is created on each call, so the values change
		/// every time.
		/// </summary>
		protected void CreateDemoData() 
		{
			//Generate simple test-data
			DataAppearance dataApp = (DataAppearance)component.GetChartAppearance(ChartAppearanceTypes.DataSource);

			if (dataApp.DataSource != null &&
				!this.component.IsDesignMode() )
				return;

			Random random = new Random();
			IChartData rawdata;
			switch (chartType)
			{
                case ChartType.AreaChart:				
				case ChartType.LineChart:
					// Random.Next excludes its upper bound, so the first random argument is -100
					// to 99 and the second is 100 to 499.
					rawdata = new ChartDemoData( 3, 10, random.Next(-100,100), random.Next(100,500), false);
					break; 
                case ChartType.BarChart:
				case ChartType.ColumnChart:
					rawdata = new ChartDemoData( 3, 4, random.Next(-100,100), random.Next(100,500), false);
					break;
                case ChartType.HeatMapChart:
				case ChartType.FillBarChart_3D:
				case ChartType.FillColumnChart_3D:
				case ChartType.FillAreaChart_3D:
				case ChartType.FillLineChart_3D:
				case ChartType.Heatmap3DChart:
                {
                        // Rows and columns are each 5 or 6. With n = max(rows, columns), each
                        // value is 50 * sin(row * 2π / n) * cos(column * 2π / n), which stays
                        // within -50 to 50. Example: with rows 6 and columns 5, n is 6, and row 1,
                        // column 0 gives 50 * sin(π/3) * 1 ≈ 43.3.
                        int rows = random.Next( 5, 7);
                        int columns = random.Next( 5, 7);
                        double[,] data = new double[rows,columns];
                        
                        for (int row = 0; row < rows; row ++)
                            for(int column = 0; column < columns; column++ )
                                data[row,column] = 50 *  
                                        Math.Sin(row * 2 * Math.PI / Math.Max(rows,columns)) *
                                        Math.Cos(column * 2 * Math.PI / Math.Max(rows,columns));
                                
                        rawdata = new ArrayToChartAdapter( data );
					break;
                }
                case ChartType.PieChart:
				case ChartType.StackPieChart_3D:
					rawdata = new ChartDemoData( 5, 8, random.Next(-100,100), random.Next(100,500), false);
					break;
                case ChartType.BubbleChart:
					rawdata = new ChartDemoData( random.Next(5,30), 5, -100, 100, false);
					break;
                case ChartType.ScatterChart:
                    {
                        // The loop writes rows 0 to 49. Column 0 is 1 to 4, column 1 is i-2 to
                        // i+1, and column 2 is derived from both. Example: i = 10 with column 0 =
                        // 2 and column 1 = 10 gives 2 * 50 * sin(10 * 2π / 40) = 100.
                        double[,] data = new double[150, 3];

                        for (int i = 0; i < 50; i++)
                        {
                            data[i, 0] = random.Next(1, 5);
                            data[i, 1] = random.Next(i - 2, i + 2);
                            data[i, 2] = data[i, 0] * 50 * Math.Sin(data[i, 1] * 2 * Math.PI / 40);
                        }

                       
                        rawdata = new ArrayToChartAdapter(data);
                        break;

                    }
                // Candle charts use their own demo data class, not a numeric array.
                case ChartType.CandleChart:
					rawdata = new CandleChartDemoData();
                    break;
				default:
					rawdata = new ChartDemoData( random.Next(3,8), random.Next(3,15), random.Next(-100,100), random.Next(100,500), false);
					break;
			}

			// Every data path ends in a ChartDataFilter. Other methods rely on this when they cast
			// data to IChartDataFilter.
			this.data = new ChartDataFilter(rawdata);
		}

		/// <summary>
		/// Rebuilds and pushes the demo data but does not set dirty. A redraw only happens if
		/// something else marks the chart dirty.
		/// </summary>
		public void ResetDemoData()
		{
			CreateDemoData();
			SetDataIntoLayers(data);
		}

        /// <summary>
        /// The draw order is border, title, then the clipped chart area, then the legend. In 3D the
        /// grid is drawn before the chart layer; in 2D it is drawn after. Primitives are only
        /// appended to the scene graph here; nothing is painted.
        /// </summary>
        public void DrawChart()
        {
            if (!this.dirty)
                return;

            // The flag is cleared before any work. An early return, such as the DataBind message
            // path, still leaves it false until SetSize or Dirty sets it again.
            this.dirty = false;


            // This runs before the DataBind check because it is where DataBindCalled is reset when
            // the data source has been set back to null.
            SetupDataModel();


            // check if the DataBind method has been called
            //
            if (!((DataAppearance)component.GetChartAppearance(ChartAppearanceTypes.DataSource)).GetDataBindCalled() &&
                !component.IsDesignMode())
            {
                // The scene graph is cleared so the message replaces the previous drawing. The
                // message is placed in the grid's inner bounds.
                this.sceneGraph.Clear();

                DrawInvalidChartImage(gridLayer.GetInnerBounds(), DataBindNotCalledMessage);
                return;
            }

            this.sceneGraph.Clear();

            // Runs after Clear because it may append a wireframe epoch to the scene graph.
            // Clearing afterwards would drop it.
            SetupColorModel();

            // The first context turns on antialiasing for everything added after it.
            GraphicsContext gc = new GraphicsContext();
            gc.SetRenderingMode(System.Drawing.Drawing2D.SmoothingMode.AntiAlias);	// alias text
            sceneGraph.Add(gc);

            borderLayer.FillSceneGraph(sceneGraph);

            titleLayer.FillSceneGraph(sceneGraph);

            // Everything after this point is clipped to the area inside the title.
            gc = new GraphicsContext();
            gc.SetClipBounds(titleLayer.GetInnerBounds());
            sceneGraph.Add(gc);


            // The chart layer decides whether the current data suits it. If not, its own message
            // is drawn in place of the chart, legend and grid.
            if (chartLayer.IsDataValidForChart())
            {
                // These epoch entries are added ahead of all chart primitives for both 2D and 3D
                // drawing.
                this.sceneGraph.Add(Epoch.ObjectWiseDrawing());
                sceneGraph.Add(Epoch.GetTypeOf(EpochType.FaceCullingOn));

                if (Is3D)
                {
                    gc = new GraphicsContext();
                    Rectangle r = chartLayer.GetInnerBounds();
                    // Shrinks the clip by 1 px on each side. Example: (10, 10, 200, 100) becomes
                    // (11, 11, 198, 98).
                    r.Inflate(-1, -1);
                    gc.SetClipBounds(r);
                    sceneGraph.Add(gc);

                    if (threeDGridLayer.IsVisible())
                        threeDGridLayer.FillSceneGraph(sceneGraph);

                    chartLayer.FillSceneGraph(sceneGraph);

                    // Resets the clip so the legend that follows is not cut to the 3D plot area.
                    gc = new GraphicsContext();
                    gc.ResetClip();
                    sceneGraph.Add(gc);
                }
                else
                {
                    // Clip bubble charts using the grid inner bounds
                    bool clippedOff = false;

                    // Only bubble charts are clipped to the grid's inner bounds. Other 2D types
                    // draw inside the title clip only.
                    if (ChartType == ChartType.BubbleChart )
                    {
                        gc = new GraphicsContext();
                        gc.SetClipBounds(gridLayer.GetInnerBounds());
                        sceneGraph.Add(gc);
                        clippedOff = true;
                    }


                    chartLayer.FillSceneGraph(sceneGraph);

                    if (clippedOff)
                    {
                        gc = new GraphicsContext();
                        gc.ResetClip();
                        sceneGraph.Add(gc);
                    }


                    // The 2D grid is added after the chart layer, so its primitives follow the
                    // chart's in the scene graph.
                    if (gridLayer.IsVisible())
                        gridLayer.FillSceneGraph(sceneGraph);
                }

                if (legendLayer.IsVisible())
                {
                    // The legend is clipped to its own outer bounds, and the clip is reset
                    // afterwards.
                    gc = new GraphicsContext();
                    gc.SetClipBounds(legendLayer.GetOuterBounds());
                    sceneGraph.Add(gc);

                    legendLayer.FillSceneGraph(sceneGraph);

                    gc = new GraphicsContext();
                    gc.ResetClip();
                    sceneGraph.Add(gc);
                }
            }
            else
                DrawInvalidChartImage(titleLayer.GetInnerBounds(), chartLayer.GetDataInvalidMessage());
        }

        #region SetupDataModel


        /// <summary>
        /// Rebuilds the chart data from the bound data source when the data appearance has changed.
        /// </summary>
        private void SetupDataModel()
        {
            // Does nothing unless the data appearance is dirty. Outside design mode with a data
            // source set, it replaces data with a filtered adapter over that source. With no
            // source, it marks DataBind as not called. It then applies alignment, swap and label
            // settings to whatever data is current, clears the dirty flag and pushes the data to
            // the layers.
            DataAppearance dAppearance = 
                (DataAppearance)this.component.GetChartAppearance(ChartAppearanceTypes.DataSource);
            if (dAppearance.IsDirty())
            {
                if (!component.IsDesignMode())
                {
                    if (dAppearance.DataSource != null)
                    {
                        // Builds an adapter from the bound source and member. In design mode this
                        // is skipped and the demo data stays.
                        IChartData rawdata = ChartDataAdapter.CreateAdapter(dAppearance.DataSource, dAppearance.DataMember);

                        ChartDataFilter filteredData = new ChartDataFilter(rawdata);
                        // This fetches the same DataSource appearance as dAppearance.
                        DataAppearance autoAppearance = (DataAppearance)this.component.GetChartAppearance(ChartAppearanceTypes.DataSource);

                        
                        filteredData.SetSwapRowsAndColumns(autoAppearance.SwapRowsAndColumns);

                        // Only apply the row labels settings when the row labels column is valid,
                        // since the adapter uses row labels by default.
                        if (dAppearance.RowLabelsColumn > -1 && dAppearance.RowLabelsColumn < rawdata.GetColumnCount())
                        {
                            // Example: with RowLabelsColumn 2 and five source columns, both
                            // settings are applied. A value of -1 or 5 leaves the adapter's
                            // default row labels.
                            filteredData.SetUseRowLabels(dAppearance.UseRowLabelsColumn);
                            filteredData.SetRowLabelsColumn(dAppearance.RowLabelsColumn);
                        }

                        // The only place bound data replaces demo data. The appearance is then
                        // initialized from the new data.
                        this.data = filteredData;

                        dAppearance.InitializeAppearance(this.data);						
                    }
                    else
                    {
                        // Set DataBindCalled to false in the case where the user has set the DataSource back
                        // to null.  Otherwise, DataBindCalled will remain true even though there is no data.
                        ((DataAppearance)component.GetChartAppearance(ChartAppearanceTypes.DataSource)).SetDataBindCalled(false);
                    }
                }

                // Applied to demo data as well as bound data, including in design mode.
                if (data != null)
                {
                    ((IChartDataFilter)data).SetZeroAlignment(dAppearance.ZeroAligned);
                    ((IChartDataFilter)data).SetSwapRowsAndColumns(dAppearance.SwapRowsAndColumns);
                }

                // The grid gets the zero alignment flag even when there is no data.
                gridLayer.zeroAlign = dAppearance.ZeroAligned;
                if (data != null && data is ChartDataFilter)
                {
                    ((ChartDataFilter)data).SetRowLabels(dAppearance.GetRowLabels());
                    ((ChartDataFilter)data).SetColumnLabels(dAppearance.GetColumnLabels());
                }

                // Cleared before pushing the data, so the next draw skips this work until the
                // appearance changes again. SetDataIntoLayers also clears adornments.
                dAppearance.SetDirty(false);
                SetDataIntoLayers(data);
            }
        }

        #endregion SetupDataModel

        #region SetupColorModel


        /// <summary>
        /// Creates a new color model if one of the color appearance properties changed
        /// </summary>
        private void SetupColorModel()
        {
            // Only acts when the color appearance is dirty. A ModelStyle not listed in the switch
            // keeps the current model, but still clears the flag and adds a wireframe epoch.
            ColorAppearance colorApp = (ColorAppearance)component.GetChartAppearance(ChartAppearanceTypes.ColorModel);

            if (colorApp.IsDirty())
            {
                IColorModel newModel = null;

                switch (colorApp.ModelStyle)
                {
                    case ColorModels.LinearRange:
                        newModel = new LinearColorModel(colorApp.ColorBegin, colorApp.ColorEnd, colorApp.AlphaLevel);
                        break;
                    case ColorModels.CustomLinear:
                    case ColorModels.LinearRandom:
                        if (colorApp.ModelStyle == ColorModels.LinearRandom)
                            newModel = new RandomColorModel(colorApp.AlphaLevel);
                        else
                            newModel = new RandomColorModel(colorApp.ColorBegin, colorApp.ColorEnd, colorApp.AlphaLevel);
                        break;
                    case ColorModels.AutomaticColors:
                        newModel = new SimpleColorModel(true);
                        break;
                    case ColorModels.CustomPalette:
                        newModel = new CustomColorModel(colorApp.CustomPalette, false, colorApp.AlphaLevel);
                        break;
                    case ColorModels.CustomRandom:
                        newModel = new CustomColorModel(colorApp.CustomPalette, true, colorApp.AlphaLevel);
                        break;
                }

                // The new model is configured from the appearance and replaces the old one. The
                // per-row flag that the ChartType setter put on the old model is carried over. The
                // chart and legend layers are given the new model, which receives the current
                // data.
                if (newModel != null)
                {
                    // preserve the per row color flag
                    ((SimpleColorModel)newModel).SetColorByRow( ((SimpleColorModel)this.GetIColorModel()).GetColorByRow());

                    ((SimpleColorModel)newModel).SetColorScaling(colorApp.Scaling);
                    ((SimpleColorModel)newModel).SetGrayscale(colorApp.Grayscale);
                    colorModel = newModel;
                    colorModel.SetData(data);
                    chartLayer.SetColorModel(colorModel);
                    legendLayer.SetColorModel(colorModel);
                }

                colorApp.SetDirty(false);

                // Automatic colors add a wireframe-on epoch and every other style adds
                // wireframe-off, both appended to the scene graph DrawChart is filling.
                if (colorApp.ModelStyle == ColorModels.AutomaticColors)
                    sceneGraph.Add(Epoch.GetTypeOf(EpochType.WireframeOn));
                else
                    sceneGraph.Add(Epoch.GetTypeOf(EpochType.WireframeOff));
            }
        }

        #endregion SetupColorModel

        #region DrawInvalidChartImage

        /// <summary>
        /// Adds red, wrapped, best-fit text over the given bounds. It does not clear the scene
        /// graph; in the DataBind path DrawChart clears it first.
        /// </summary>
        protected void DrawInvalidChartImage(Rectangle bounds, string message)
        {
            LabelStyle style = new LabelStyle();
            style.Font = DefaultConstants.DefaultChartErrorFont;
            style.FontSizeBestFit = true;
            style.FontColor = Color.Red;
            style.WrapText = true;

            Text errorText = new Text(bounds, message, style);

            sceneGraph.Add(errorText);
        }

        #endregion DrawInvalidChartImage


        /// <summary>
        /// get the chart  information based on the passed chart primitive
        /// </summary>
        /// <param name="prim">the passed in chart primitive</param>
        /// <returns></returns>
        public ChartDataEventArgs GetChartInfoFromPrimitive(Primitive prim)
        {
            // Returns null for a missing primitive, or for one whose row and column are both -1.
            if (prim == null) return null;
            if (prim.row == -1 &&
                prim.column == -1)
                return null;

            IChartData chartData = null;

            // Row and column are translated through the filter to source numbers for the event
            // arguments. The value and label lookups below still use the primitive's own indices
            // against the filtered data.
            int row		= prim.row;
            int column	= prim.column;

            if (data != null)
            {
                IChartDataFilter filter = (IChartDataFilter)data;
                row		= filter.GetRealRowNumber(row);
                column	= filter.GetRealColumnNumber(column);
                chartData = data;
            }

            double value	= 0;
            Object rowlabel	= "";
            Object collabel	= "";
            // For pie layers, a primitive row equal to the row count is the extra slice after the
            // data rows. Example: with 5 rows, row 5 reports the layer's others value labeled
            // "Others".
            if ((chartLayer is PieLayer ||
                chartLayer is Pie3DLayer) &&
                prim.row == chartData.GetRowCount())
            {
                if (chartLayer is PieLayer)
                {
                    value		= ((PieLayer)chartLayer).GetOthersValue();
                    rowlabel	= "Others";
                    collabel	= chartData.GetColumnLabel(prim.column);
                }
                else if (chartLayer is Pie3DLayer)
                {
                    value		= ((Pie3DLayer)chartLayer).GetOthersValue();
                    rowlabel	= "Others";
                    collabel	= chartData.GetColumnLabel(prim.column);
                }
            }
            else if (chartLayer is CandleLayer &&
                    prim.Value is double)
            {
                // for candle charts we need to pull the value out of the primitive
                //
                value	= (double)prim.Value;
                // Candle primitives carry their own value, so only the labels come from the data.
                rowlabel = chartData.GetRowLabel(prim.row);
                collabel = chartData.GetColumnLabel(prim.column);
            }
            else
            {
                value	= chartData.GetValue(prim.row, prim.column);
                rowlabel = chartData.GetRowLabel(prim.row);
                collabel = chartData.GetColumnLabel(prim.column);
            }

            // When rows and columns are swapped, the row and column positions in the arguments are
            // exchanged, but the labels stay as they were looked up.
            ChartDataEventArgs args = new ChartDataEventArgs(row, column, value, rowlabel, collabel);
            DataAppearance dataApp = (DataAppearance)component.GetChartAppearance(ChartAppearanceTypes.DataSource);
            if (dataApp != null && dataApp.SwapRowsAndColumns)
            {
                args = new ChartDataEventArgs(column, row, value, rowlabel, collabel);
            }
            return args;
        }

        /// <summary>
        /// get the chart  primitive based on the point
        /// </summary>
        /// <param name="point">the given point</param>
        /// <returns></returns>
        public Primitive GetChartPrimitiveFromPoint(Point point)
        {
            // Hit testing is done by the scene graph, so it only finds primitives from the last
            // DrawChart.
            return sceneGraph.GetPrimitiveFromPoint(point);
        }

        /// <summary>
        /// get the chart  primitive based on the row, column
        /// </summary>
        /// <param name="row">the row number</param>
        /// <param name="column">the column number</param>
        /// <returns></returns>
        public Primitive GetChartPrimitiveFromRowColumn(int row, int column)
        {
            // Looks up a primitive by row and column in the scene graph built by the last
            // DrawChart.
            return sceneGraph.GetPrimitiveFromRowColumn(row, column);
        }
	}
}
