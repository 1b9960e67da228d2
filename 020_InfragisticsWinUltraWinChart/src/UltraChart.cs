using System;
using System.Collections;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing;
using System.Data;
using System.IO;
using System.Windows.Forms;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.Windows.Forms.Design;

using Infragistics.UltraChart.Core;
using Infragistics.UltraChart.Core.Layers;
using Infragistics.UltraChart.Caching;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Render;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Shared.Events;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Shared.Exceptions;
using Infragistics.UltraChart.Shared;

using Infragistics.Win.UltraWinChart.WinChartHelper;
using Infragistics.Win.UltraWinChart.WinChartHelper.Shared;
using Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.Win.UltraWinChart
{
    /// <summary>
    /// Chart control for Windows Forms.
    /// </summary>
    [UltraWinChartLicense("UltraWinChart")]
    [System.Drawing.ToolboxBitmap(typeof(UltraChart))]
    [Designer(typeof(Infragistics.Win.UltraWinChart.WinChartHelper.UltraWinChartDesigner))]
    [DefaultProperty("ChartType")]
    [Browsable(true)]
    [LicenseProvider(typeof(UltraLicenseProvider))]    
    [DefaultEvent("ChartDataClicked")]
    public partial class UltraChart : System.Windows.Forms.UserControl, IChartComponent, IUltraLicensedComponent
	{
		#region Member Variables
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;
		
		private Infragistics.Win.UltraWinChart.WinChartHelper.Shared.UltraLicense license = null;

		private bool						typeChanged = false;
		private ChartType					chartType = ChartType.ColumnChart;

		private	bool						ultraChartReady = false;

		/// <summary>
		/// Indexed by the integer value of TitleLocation. TOP, LEFT, RIGHT and BOTTOM must map to 0
		/// to 3 to fit this array of 4.
		/// </summary>
		private TitleAppearance[]			titleAppearance = new TitleAppearance[4];
		/// <summary>
		/// One slot per ChartType value, indexed by the enum's integer value. Only the types
		/// assigned in CreateAppearanceObjects are filled; the other slots stay null.
		/// </summary>
		private ChartTypeAppearance[]		chartTypeAppearance = new ChartTypeAppearance[Enum.GetValues(typeof(ChartType)).Length]; // a chart appearance for each chart type
		private ArrayList					propsToRemove = new ArrayList();

        private bool crosshair = false;
		#endregion //Member Variables

		#region Public Events
        /// <summary>
        /// Event that occurs when a data element in the chart is clicked.
        /// </summary>
        [LocalizedDescription("SR_2")]
        [LocalizedCategory("SR_1")] 
        public event ChartDataClickedEventHandler ChartDataClicked;
		#endregion //Public Events

		#region UserControl Events

		public UltraChart()
		{
            // license
            license = (UltraLicense)LicenseManager.Validate(typeof(Infragistics.Win.UltraWinChart.UltraChart), this);

			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
			// Appearance objects are created before ChartCore, and each is given this control as
			// its component.
			CreateAppearanceObjects();

            // The layers below come from ChartCore, so they can only be fetched after it exists
            // and has been sized.
            this.chartCore = new ChartCore(this);
            this.chartCore.SetSize(this.Width, this.Height);

			ChartCore.Environment["WIN_VERSION"] = "2.00.5000.88";
			ChartCore.Environment["VERSION_TYPE"] = "RELEASE " + "GAC_ABLE ";

			// A separate renderer draws the adornments and crosshair straight onto the paint
			// Graphics. renderCS holds the cached chart image.
			renderCS = new ChartRender(this);
			renderCSForAdornments = new ChartRender(this);

			chartLayer = chartCore.GetChartLayer();
			titleLayer = chartCore.GetTitleLayer();
			borderLayer = chartCore.GetBorderLayer();
			adornmentLayer = chartCore.GetAdornmentLayer();
			crossHair = new CrossHairLayer(this, null);

			// Opaque skips background erasing because Paint always draws a full image.
			// ResizeRedraw repaints the whole control on resize.
			SetStyle(ControlStyles.Opaque | ControlStyles.ResizeRedraw, true);
			// Not selectable, so the control does not take focus when clicked.
			SetStyle(ControlStyles.Selectable, false);
			ChartDemoData d = new ChartDemoData();

			((IChartComponent)this).Invalidate(CacheLevel.ALL);
		}

		private void CreateAppearanceObjects()
		{
			borderAppearance = new BorderAppearance(this);
			gridAppearance = new ChartGridAppearance(this);
			legendAppearance = new LegendAppearance(this);
			colorAppearance = new ColorAppearance(this);
            view3dAppearance = new View3DAppearance(this);

			titleAppearance[(int)TitleLocation.TOP] = new TitleAppearance(this, TitleLocation.TOP);
			titleAppearance[(int)TitleLocation.LEFT] = new TitleAppearance(this, TitleLocation.LEFT);
			titleAppearance[(int)TitleLocation.RIGHT] = new TitleAppearance(this, TitleLocation.RIGHT);
			titleAppearance[(int) TitleLocation.BOTTOM] = new TitleAppearance(this, TitleLocation.BOTTOM);

			dataAppearance = new DataAppearance(this);
			tooltipAppearance = new WinTooltipAppearance(this);
		    chartTypeAppearance[(int) ChartType.LineChart] = new LineChartAppearance(this);
		    chartTypeAppearance[(int) ChartType.ScatterChart] = new ScatterChartAppearance(this);
		    chartTypeAppearance[(int) ChartType.BarChart] = new BarChartAppearance(this);
		    chartTypeAppearance[(int) ChartType.ColumnChart] = new ColumnChartAppearance(this);
		    chartTypeAppearance[(int) ChartType.BubbleChart] = new BubbleChartAppearance(this);
		    chartTypeAppearance[(int) ChartType.AreaChart] = new AreaChartAppearance(this);
		    chartTypeAppearance[(int) ChartType.HeatMap] = new HeatMapChartAppearance(this);
		    // HeatMap3D gets its own instance, but the HeatMapChart3D property reads and writes
		    // the HeatMap slot.
		    chartTypeAppearance[(int) ChartType.HeatMap3D] = new HeatMapChartAppearance(this);
		    chartTypeAppearance[(int) ChartType.ColumnChart3D] = new ColumnChart3DAppearance(this);
		    // LineChart3D and StepChart each get a separate LineChartAppearance instance. No
		    // property shown here exposes those slots.
		    chartTypeAppearance[(int) ChartType.LineChart3D] = new LineChartAppearance(this);
		    chartTypeAppearance[(int) ChartType.BarChart3D] = new BarChart3DAppearance(this);
		    chartTypeAppearance[(int) ChartType.PieChart] = new PieChartAppearance(this);
		    chartTypeAppearance[(int) ChartType.CandleStickChart] = new CandleChartAppearance(this);
		    chartTypeAppearance[(int) ChartType.StepChart] = new LineChartAppearance(this);
		}
		
		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
            // The license is released only on explicit disposal and is set to null, so a second
            // Dispose skips it.
            if (disposing)
            {
                if (components != null)
                {
                    components.Dispose();
                }

                if (this.license != null)
                {
                    this.license.Dispose();
                    this.license = null;
                }
            }
			base.Dispose( disposing );
		}

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			// 
			// UltraChart
			// 
			this.Name = "UltraChart";
			this.Click += new System.EventHandler( this.UltraWinChart_Click );
			this.Resize += new System.EventHandler(this.UltraWinChart_SizeChanged);
			this.Load += new EventHandler(UltraWinChart_Load);
			this.SizeChanged += new System.EventHandler(this.UltraWinChart_SizeChanged);
			this.MouseUp += new System.Windows.Forms.MouseEventHandler(this.UltraWinChart_MouseUp);
			this.Paint += new System.Windows.Forms.PaintEventHandler(this.UltraWinChart_Paint);
			this.MouseMove += new System.Windows.Forms.MouseEventHandler(this.UltraWinChart_MouseMove);
			
		}
		#endregion //Component Designer generated code
		
		/// <summary>
		/// Gets the default size of the <see cref="UltraChart"/>.
		/// </summary>
		protected override System.Drawing.Size DefaultSize
		{
			get
			{
                return DefaultConstants.DefaultChartSize;
			}
		}

		/// <summary>
		/// Resets the Size property to its default value.
		/// </summary>
		public void ResetSize() 
		{
			this.Size = DefaultConstants.DefaultChartSize;
		}

		#endregion //UserControl Events

		#region Properties

		/// <summary>
		/// <p class="body">Returns or sets the text that is displayed in the center of the chart when the chart is empty.</p>
		/// </summary>
		[LocalizedDescription("SR_3")]
		[LocalizedCategory("SR_1")] 
		public string EmptyChartText
		{
			get
			{
				return this.chartCore.DataBindNotCalledMessage;
			}
			// Null is stored as an empty string, so the message shown is never null.
			set
			{
				// This is to fix the designer issue, in which the string is assigned null for some reason.
				//
				if ( null == value )
					value = "";

                this.chartCore.DataBindNotCalledMessage = value; 
				((IChartComponent)this).Invalidate( CacheLevel.ALL );
			}
		}
		/// <summary>
		/// Returns whether to serialize the value of the EmptyChartText property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeEmptyChartText()
		{
			// The text is serialized only when it differs from the localized default message.
			return this.chartCore.DataBindNotCalledMessage != SR.GetString("SR_31");
		}
		/// <summary>
		/// Resets the value of the EmptyChartText property to the default value.
		/// </summary>
		public void ResetEmptyChartText()
		{
            this.chartCore.DataBindNotCalledMessage = SR.GetString("SR_31");
		}

		/// <summary>
		/// Paint only composes the chart. Data binding is deferred to here so a dirty
		/// DataAppearance that was never bound gets bound once, before the first draw that needs
		/// it.
		/// </summary>
		private void UltraWinChart_Paint(object sender, PaintEventArgs e)
		{
			if (!dataAppearance.GetDataBindCalled())
			{
				if (((ChartAppearance)dataAppearance).IsDirty())
					dataAppearance.DataBind();
			}

			Graphics g = e.Graphics;

			// At CacheLevel.DATA the existing scene graph is rendered again without being rebuilt.
			// Hover highlighting uses this level because it only changes colours on primitives
			// already in the graph.
			if (cacheLevel == CacheLevel.DATA)
			{
				renderCS.RenderChart(chartCore.SceneGraph, Width, Height);
			}
			else
			{
				// At any other level the scene graph is rebuilt only when ChartCore reports it is
				// dirty. Otherwise the last rendered image is reused as it is.
				if (chartCore.Dirty)
				{
					chartCore.DrawChart();
					renderCS.RenderChart(chartCore.SceneGraph, Width, Height);
				}

				
			}

			// The chart image is drawn first and covers the whole client area. This is what lets
			// the control use ControlStyles.Opaque and skip background erasing.
			g.DrawImage(renderCS.ChartImage, 0, 0);

			// Adornments are filled and drawn after the chart image so they appear on top of it.
			// After a chart type change the adornment layer is cleared once, so marks from the
			// previous type are not kept.
			adornmentLayer.FillSceneGraph(null);
			if (typeChanged)
			{ 
				adornmentLayer.Clear();
				typeChanged = false;
			}
			renderCSForAdornments.RenderSceneGraph(adornmentLayer.GetAdornmentSceneGraph(), g);

            // The crosshair is drawn last, on top of everything else. It is never drawn for 3D
            // charts or pie charts, even when EnableCrossHair is true.
            if (this.EnableCrossHair && !chartCore.Is3D && this.chartType != ChartType.PieChart)
			{
				// A fresh scene graph is built on every paint, so crosshair primitives never build
				// up across repaints.
				SceneGraph crossSceneGraph = new SceneGraph();

                crossHair.SetBounds(0, 0, this.Width, this.Height);
				crossHair.FillSceneGraph(crossSceneGraph);
				renderCSForAdornments.RenderSceneGraph(crossSceneGraph, g);
			}
		}

        /// <summary>
        /// Renders the content of the control to the specified printer.
        /// </summary>
        /// <param name="printer">Represents the printer to print to.  If this value is <strong>null</strong>,
        /// the default printer is used.</param>
        /// <param name="page">Represents the page settings to use for printing.  If this value is <strong>null</strong>,
        /// the default page settings are used.</param>
		public void PrintChart(PrinterSettings printer, PageSettings page)
		{
			// Only InvalidPrinterException is caught and shown in a message box. Other printing
			// errors propagate to the caller.
			try
			{
				//create a document to print
				PrintDocument doc = new PrintDocument();
				if (printer != null)
					doc.PrinterSettings = printer;

				if (page != null)
					doc.DefaultPageSettings = page;

				// Printing is always one page. Chart_PrintPage sets HasMorePages to false.
				doc.PrintPage += new PrintPageEventHandler(Chart_PrintPage);
				using (PrintPreviewDialog preview = new PrintPreviewDialog()) { preview.Document = doc; preview.ShowDialog(); }
			}
			catch (InvalidPrinterException ex)
			{
				MessageBox.Show(ex.Message);
			}
		}

        /// <summary>
        /// Renders the content of the control to the printer.  The default printer and default page settings are used.
        /// </summary>
		public void PrintChart()
		{
			PrintChart(null,null);	// use the defaults
		}

		private void Chart_PrintPage(object sender, PrintPageEventArgs ev)
		{
			Graphics g = ev.Graphics;
			Size oldSize = this.Size;
			int width = ev.MarginBounds.Width;
			int height = ev.MarginBounds.Height;

			// The chart is laid out again at the page's margin size, so it prints at page
			// resolution instead of being stretched from the screen image.
			chartCore.SetSize(width, height);

			chartCore.DrawChart();
			renderCS.RenderChart(chartCore.SceneGraph, width, height);
			
			Bitmap img = renderCS.GetImage();

			// The whole rendered bitmap is scaled into the margin rectangle.
			g.DrawImage(img, ev.MarginBounds, 0, 0, img.Width, img.Height, GraphicsUnit.Pixel);

			// restore the chart size
			chartCore.SetSize(oldSize.Width, oldSize.Height);
			ev.HasMorePages = false;
		}

        /// <summary>
        /// Copies the content of the control to the clipboard.
        /// </summary>
		public void CopyToClipboard()
		{
			Bitmap img = null;
			// The chart is rebuilt and rendered at the current control size before copying, so the
			// image does not depend on paint state.
			chartCore.DrawChart();
			renderCS.RenderChart(chartCore.SceneGraph, Width, Height);
			try
			{
				img = renderCS.GetImage();
			}
			catch (Exception e)
			{
				throw e;
			}
			// Passing true keeps the bitmap on the clipboard after the application exits.
			Clipboard.SetDataObject(img, true);
		}

		private void UltraWinChart_SizeChanged(object sender, System.EventArgs e)
		{	
		    // Resize and SizeChanged both call this. ChartCore is resized before invalidating so
		    // the rebuild uses the new size.
		    this.chartCore.SetSize(this.Width, this.Height);
			((IChartComponent)this).Invalidate(CacheLevel.ALL);
		}

        /// <summary>
        /// Returns or sets a hashtable of named label strings.  This hashtable can be referenced using labels in a text string via the substitutable tag language.
        /// </summary>
        [DefaultValue(null)]
        [EditorBrowsable(EditorBrowsableState.Never)]
        [LocalizedDescription("SR_4")]
        [LocalizedCategory("SR_1")] 
        public System.Collections.Hashtable LabelHash
        {
            get
            {
                return this.chartCore.LabelHash;
            }
            set
            {
                this.chartCore.LabelHash = value;
            }
        }

        /// <summary>
        /// Returns or sets the type of chart displayed in the chart control.
        /// </summary>
        [LocalizedDescription("SR_5")]
        [RefreshPropertiesAttribute(RefreshProperties.All)]
        [Editor(typeof(Infragistics.UltraChart.Resources.Editor.ChartTypeEditor), typeof(System.Drawing.Design.UITypeEditor))]
        [LocalizedCategory("SR_1")] 
        public ChartType ChartType
		{
			get 
			{
				return chartCore.ChartType;
			}
			set
			{
                // Only enum values from ColumnChart through CandleStickChart are accepted. This
                // relies on the declared order of ChartType, so adding a type outside that range
                // makes it rejected here.
                if ( (int)value < (int)ChartType.ColumnChart || (int)value > (int)ChartType.CandleStickChart )
				{
					throw new Exception(SR.GetString("SR_0"));
				}

			    // The local chartType copy is used by UpdateComponentDesigner and the crosshair
			    // check. It must be kept in step with chartCore.ChartType.
			    chartType = value;
				chartCore.ChartType = value;
				// Tells the next Paint to clear the adornment layer once.
				typeChanged = true;
				// The chart layer is fetched again because ChartCore may supply a different layer
				// for the new type.
				this.chartLayer = chartCore.GetChartLayer();

				this.InitializeChartTypeAppearance(value);

				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the ChartType property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeChartType()
		{
			return (this.ChartType != DefaultConstants.DefaultChartType);
		}

		/// <summary>
		/// Resets the value of the ChartType property to the default value.
		/// </summary>
		public void ResetChartType()
		{
			this.ChartType = DefaultConstants.DefaultChartType;
		}

		private void InitializeChartTypeAppearance (ChartType type)
		{
			if (ultraChartReady)
				UpdateComponentDesigner();
		}

		/// <summary>
		/// Returns or sets the background color of the title layer which appears around the plot area and the border of the chart.
		/// </summary>
		[LocalizedDescription("SR_6")]
		[LocalizedCategory("SR_1")]
		public override System.Drawing.Color BackColor
		{
			get
			{
				return titleLayer.GetBackgroundColor();
			}
			set
			{
				// The event is raised before the title layer takes the new colour.
				Color oldColor = value;
				OnBackColorChanged(new ChartBackColorChangedEventArgs(oldColor));
				titleLayer.SetBackgroundColor(value);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the BackColor property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeBackColor()
		{
			return (this.BackColor != DefaultConstants.DefaultTitleLayerBackgroundColor);
		}

		/// <summary>
		/// Resets the value of the BackColor property to the default value.
		/// </summary>
		public override void ResetBackColor()
		{
			this.BackColor = DefaultConstants.DefaultTitleLayerBackgroundColor;
		}

		/// <summary>
		/// Returns or sets an object that describes the appearance of the n 3D.
		/// </summary>
        [LocalizedDescription("SR_7")]
		[LocalizedCategory("SR_1")]
		[NotifyParentProperty(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		[Editor(typeof(Infragistics.UltraChart.Resources.Editor.View3DEditor), typeof(System.Drawing.Design.UITypeEditor))]
		public View3DAppearance Transform3D
		{
			get
			{
				return view3dAppearance;
			}
			set
			{
				// Setting null installs a fresh default object instead of storing null. The same
				// applies to the other appearance setters in this class.
				if (value == null)
					value = new View3DAppearance(this);
				view3dAppearance = value;
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the Transform3D property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeTransform3D()
		{
			return(this.view3dAppearance.ShouldSerialize());
		}

		/// <summary>
		/// Resets the value of the Transform3D property to the default value.
		/// </summary>
		public void ResetTransform3D()
		{
			this.view3dAppearance = new View3DAppearance(this);
			((IChartComponent)this).Invalidate(CacheLevel.ALL);
		}

		/// <summary>
		/// Returns or sets the background image to use for the control.
		/// </summary>
		[LocalizedDescription("SR_8")]
		[LocalizedCategory("SR_1")] 
		[TypeConverter(typeof(System.Drawing.ImageConverter))]
		public override Image BackgroundImage
		{
			get
			{
				return titleLayer.GetBackgroundImage();
			}
			set
			{
				Image oldImage = value;
				OnBackgroundImageChanged(new ChartBackgroundImageChangedEventArgs(oldImage));
				titleLayer.SetBackgroundImage(value);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the BackgroundImage property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeBackgroundImage()
		{
			return (titleLayer.GetBackgroundImage() != null);
		}

		/// <summary>
		/// Resets the value of the BackgroundImage property to the default value.
		/// </summary>
		public void ResetBackgroundImage()
		{
			this.BackgroundImage = null;
		}


        ///<summary>
        ///<p class="body">Returns or sets whether the chart control display a crosshair.</p>
        ///</summary>  
        [LocalizedDescription("SR_9")]
        [LocalizedCategory("SR_1")]
        public bool EnableCrossHair
        {
            get { return this.crosshair; }
            set
            {
                this.crosshair = value;
                ((IChartComponent)this).Invalidate(CacheLevel.ALL);
            }
        }

        /// <summary>
        /// Returns whether to serialize the value of the EnableCrossHair property to code.
        /// </summary>
        /// <returns></returns>
        protected bool ShouldSerializeEnableCrossHair()
        {
            return this.crosshair;
        }

        /// <summary>
        /// Resets the value of the EnableCrossHair property to the default.
        /// </summary>
        public void ResetEnableCrossHair()
        {
            this.crosshair = false;
        }


		///<summary>
		///<p class="body">Returns or sets the scaling style of the control's background image. Scaling is the manner in which a control's background image is designed to fit its space.</p>
		///</summary>  
		[LocalizedDescription("SR_10")]
		[LocalizedCategory("SR_1")] 
		public ImageFitStyle BackgroundImageStyle
		{
			get
			{
				return titleLayer.BackgroundImageStyle;
			}
			set
			{
				titleLayer.BackgroundImageStyle = value;
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the BackgroundImageStyle property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeBackgroundImageStyle()
		{
			return (titleLayer.BackgroundImageStyle != DefaultConstants.DefaultBackImageFitStyle);
		}

		/// <summary>
		/// Resets the value of the BackgroundImageStyle property to the default.
		/// </summary>
		public void ResetBackgroundImageStyle() 
		{
			titleLayer.BackgroundImageStyle = DefaultConstants.DefaultBackImageFitStyle;
			((IChartComponent)this).Invalidate(CacheLevel.ALL);
		}

		/// <summary>
		/// Defines when the chart's border layer will be drawn.
		/// </summary>
		[LocalizedDescription("SR_11")]
		[LocalizedCategory("SR_1")]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public BorderAppearance Border
		{
			get 
			{
				return borderAppearance;
			}
			set 
			{
				if (value == null)
					value = new BorderAppearance(this);
			    borderAppearance = value;
			    // A replacement object is attached to this control so its changes reach this
			    // chart.
			    borderAppearance.SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

        /// <summary>
        /// Resets the value of the Border property to the default value.
        /// </summary>
		public void ResetBorder()
		{
			borderAppearance = new BorderAppearance(this);
			((IChartComponent)this).Invalidate(CacheLevel.ALL);
		}

		/// <summary>
		/// Returns whether to serialize the value of the Border property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeBorder()
		{
			return borderAppearance.ShouldSerialize();
		}

		/// <summary>
		/// Returns or sets an object that describes the appearance of the legend.
		/// </summary>
		[LocalizedDescription("SR_12")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[LocalizedCategory("SR_1")] 
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public LegendAppearance Legend
		{
			get 
			{
				return legendAppearance;
			}
			set 
			{
				if (value == null)
					value = new LegendAppearance(this);
			    legendAppearance = value;
			    legendAppearance.SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Resets the value of the Legend property to the default value.
		/// </summary>
		public void ResetLegend()
		{
			legendAppearance = new LegendAppearance(this);
			((IChartComponent)this).Invalidate(CacheLevel.ALL);
		}
		protected bool ShouldSerializeLegend()
		{
			return this.legendAppearance.ShouldSerialize();
		}

		/// <summary>
		/// Returns or sets an object that describes the appearance of the data.
		/// </summary>
		[LocalizedDescription("SR_13")]
		[LocalizedCategory("SR_1")]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public DataAppearance Data
		{
			get 
			{
				return dataAppearance;
			}
			set 
			{
				if (value == null)
					value = new DataAppearance(this);
			    dataAppearance = value;
			    dataAppearance.SetComponent(this);
			    // A new data appearance is marked dirty, so the next Paint binds it.
			    dataAppearance.SetDirty(true);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}
		/// <summary>
		/// Returns whether to serialize the value of the Data property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeData()
		{
			return dataAppearance.ShouldSerialize();
		}
		/// <summary>
		/// Resets the value of the Data property to the default value.
		/// </summary>
		public void ResetData()
		{
			this.Data = null;
		}

		/// <summary>
		/// Returns or sets an object that describes the appearance of the top title. Title can be scrolled and can be either single or multiline.
		/// </summary>
        [LocalizedDescription("SR_14")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[LocalizedCategory("SR_1")] 
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public TitleAppearance TitleTop
		{
			get
			{
				return titleAppearance[(int)TitleLocation.TOP];
			}
			set 
			{
				if (value == null)
					value = new TitleAppearance(this, TitleLocation.TOP);
				titleAppearance[(int)TitleLocation.TOP] = value;
			    // The assigned title is forced to the slot's location, even if it was built for
			    // another side.
			    titleAppearance[(int)TitleLocation.TOP].SetComponent(this);
			    titleAppearance[(int)TitleLocation.TOP].SetTitleLocation(TitleLocation.TOP);
			    ((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the TitleTop property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeTitleTop()
		{
			return this.TitleTop.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the TitleTop property to the default value.
		/// </summary>
		public void ResetTitleTop()
		{
			this.TitleTop = null;
		}

		/// <summary>
		/// Returns or sets an object that describes the appearance of the left title. Title can be scrolled and can be either single or multiline.
		/// </summary>
        [LocalizedDescription("SR_14")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public TitleAppearance TitleLeft
		{
			get
			{
				return titleAppearance[(int)TitleLocation.LEFT];
			}
			set 
			{
				if (value == null)
					value = new TitleAppearance(this, TitleLocation.LEFT);
			    titleAppearance[(int)TitleLocation.LEFT] = value;
			    titleAppearance[(int)TitleLocation.LEFT].SetComponent(this);
			    titleAppearance[(int)TitleLocation.LEFT].SetTitleLocation(TitleLocation.LEFT);
			    ((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the TitleLeft property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeTitleLeft()
		{
			return this.TitleLeft.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the TitleLeft property to the default value.
		/// </summary>
		public void ResetTitleLeft()
		{
			this.TitleLeft = null;
		}

		/// <summary>
		/// Returns or sets an object that describes the appearance of the right title. Title can be scrolled and can be either single or multiline.
		/// </summary>
        [LocalizedDescription("SR_14")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public TitleAppearance TitleRight
		{
			get
			{
				return titleAppearance[(int)TitleLocation.RIGHT];
			}
			set 
			{
				if (value == null)
					value = new TitleAppearance(this, TitleLocation.RIGHT);
			    titleAppearance[(int)TitleLocation.RIGHT] = value;
			    titleAppearance[(int)TitleLocation.RIGHT].SetComponent(this);
			    titleAppearance[(int)TitleLocation.RIGHT].SetTitleLocation(TitleLocation.RIGHT);
			    ((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the TitleRight property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeTitleRight()
		{
			return this.TitleRight.ShouldSerialize();
		}

        /// <summary>
		/// Resets the value of the TitleRight property to the default value.
        /// </summary>
		public void ResetTitleRight()
		{
			this.TitleRight = null;
		}

		/// <summary>
		/// Returns or sets an object that describes the appearance of the bottom title. Title can be scrolled and can be either single or multiline.
		/// </summary>
        [LocalizedDescription("SR_14")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[System.ComponentModel.EditorBrowsable(EditorBrowsableState.Always)]
		[System.ComponentModel.Browsable(true)]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public TitleAppearance TitleBottom
		{
			get
			{
				return titleAppearance[(int)TitleLocation.BOTTOM];
			}
			set 
			{
				if (value == null)
					value = new TitleAppearance(this, TitleLocation.BOTTOM);
			    titleAppearance[(int)TitleLocation.BOTTOM] = value;
			    titleAppearance[(int)TitleLocation.BOTTOM].SetComponent(this);
			    titleAppearance[(int)TitleLocation.BOTTOM].SetTitleLocation(TitleLocation.BOTTOM);
			    ((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the TitleBottom property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeTitleBottom()
		{
			return this.TitleBottom.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the TitleBottom property to the default value.
		/// </summary>
		public void ResetTitleBottom()
		{
			this.TitleBottom = null;
		}

		/// <summary>
		/// Returns or sets an object that describes the appearance of the color model.
		/// </summary>
        [LocalizedDescription("SR_15")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[LocalizedCategory("SR_1")] 
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public ColorAppearance ColorModel
		{
			get
			{
				return colorAppearance;
			}
			set 
			{
				if (value == null)
					value = new ColorAppearance(this);
			    colorAppearance = value;
			    colorAppearance.SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the ColorModel property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeColorModel()
		{
			return colorAppearance.ShouldSerialize();
		}
		/// <summary>
		/// Resets the value of the ColorModel property to the default value.
		/// </summary>
		public void ResetColorModel()
		{
			this.ColorModel = null;
		}

		/// <summary>
		/// Returns or sets an object that describes the appearance of the axes.
		/// </summary>
        [LocalizedDescription("SR_16")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[LocalizedCategory("SR_1")]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public ChartGridAppearance Axis	
		{
			get
			{
				return gridAppearance;
			}
			set 
			{
				if (value == null)
					value = new ChartGridAppearance(this);
			    gridAppearance = value;
			    gridAppearance.SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the Axis property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeAxis()
		{
			return gridAppearance.ShouldSerialize();
		}
		/// <summary>
		/// Resets the value of the Axis property to the default value.
		/// </summary>
		public void ResetAxis()
		{
			this.Axis = null;
		}

		/// <summary>
		/// Returns or sets an object with a set of properties on how the line chart looks like.
		/// </summary>
		[LocalizedDescription("SR_17")]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[LocalizedCategory("SR_1")]
		public LineChartAppearance LineChart 
		{
			get
			{
			    return (LineChartAppearance) chartTypeAppearance[(int) ChartType.LineChart];
			}
			set 
			{
				if (value == null)
					value = new LineChartAppearance(this);
			    chartTypeAppearance[(int) ChartType.LineChart] = value;
			    chartTypeAppearance[(int) ChartType.LineChart].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the LineChart property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeLineChart()
		{
			return this.LineChart.ShouldSerialize();
		}
		/// <summary>
		/// Resets the value of the LineChart property to the default value.
		/// </summary>
		public void ResetLineChart()
		{
			this.LineChart = null;
		}
        		
		/// <summary>
		/// Returns or sets an object with a set of properties on how the scatter chart looks like.
		/// </summary>
		[LocalizedDescription("SR_18")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public ScatterChartAppearance ScatterChart 
		{
			get
			{
			    return (ScatterChartAppearance) chartTypeAppearance[(int) ChartType.ScatterChart];
			}
			set 
			{
				if (value == null)
					value = new ScatterChartAppearance(this);
			    chartTypeAppearance[(int) ChartType.ScatterChart] = value;
			    chartTypeAppearance[(int) ChartType.ScatterChart].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the ScatterChart property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeScatterChart()
		{
			return this.ScatterChart.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the ScatterChart property to the default value.
		/// </summary>
		public void ResetScatterChart()
		{
			this.ScatterChart = null;
		}

		/// <summary>
		/// Returns or sets an object with a set of properties on how the pie chart looks like.
		/// </summary>
		[LocalizedDescription("SR_20")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[LocalizedCategory("SR_1")]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public PieChartAppearance PieChart 
		{
			get
			{
			    return (PieChartAppearance) chartTypeAppearance[(int) ChartType.PieChart];
			}
			set 
			{
				if (value == null)
					value = new PieChartAppearance(this);
			    chartTypeAppearance[(int) ChartType.PieChart] = value;
			    chartTypeAppearance[(int) ChartType.PieChart].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the PieChart property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializePieChart()
		{
			return this.PieChart.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the PieChart property to the default value.
		/// </summary>
		public void ResetPieChart()
		{
			this.PieChart = null;
		}

		/// <summary>
		/// Returns or sets an object with a set of properties on how the 3D pie chart looks like.
		/// </summary>
        [LocalizedDescription("SR_20")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
        public PieChartAppearance PieChart3D 
		{
			get
			{
                // PieChart3D uses the same PieChart slot as the PieChart property. Setting either
                // one replaces the appearance for both.
                return (PieChartAppearance)chartTypeAppearance[(int)ChartType.PieChart];
			}
			set 
			{
				if (value == null)
					value = new PieChartAppearance(this);
                chartTypeAppearance[(int)ChartType.PieChart] = value;
                chartTypeAppearance[(int)ChartType.PieChart].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the PieChart3D property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializePieChart3D()
		{
			return this.PieChart3D.ShouldSerialize();
		}

        /// <summary>
        /// Resets the value of the PieChart3D property to the default value.
        /// </summary>
		public void ResetPieChart3D()
		{
			this.PieChart3D = null;
		}


		/// <summary>
		/// Returns or sets an object with a set of properties on how the 2D bar chart looks like.
		/// </summary>
		[LocalizedDescription("SR_21")]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [LocalizedCategory("SR_1")]
		public BarChartAppearance BarChart 
		{
			get
			{
			    return (BarChartAppearance) chartTypeAppearance[(int) ChartType.BarChart];
			}
			set 
			{
				if (value == null)
					value = new BarChartAppearance(this);
			    chartTypeAppearance[(int) ChartType.BarChart] = value;
			    chartTypeAppearance[(int) ChartType.BarChart].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the BarChart property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeBarChart()
		{
			return this.BarChart.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the BarChart property to the default value.
		/// </summary>
		public void ResetBarChart()
		{
			this.BarChart = null;
		}

		/// <summary>
		/// Returns or sets an object with a set of properties on how the 3D bar chart looks like.
		/// </summary>
		[LocalizedDescription("SR_21")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
        [LocalizedCategory("SR_1")]
		public BarChart3DAppearance BarChart3D 
		{
			get
			{
			    return (BarChart3DAppearance) chartTypeAppearance[(int) ChartType.BarChart3D];
			}
			set 
			{
				if (value == null)
					value = new BarChart3DAppearance(this);
			    chartTypeAppearance[(int) ChartType.BarChart3D] = value;
			    chartTypeAppearance[(int) ChartType.BarChart3D].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the BarChart3D property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeBarChart3D()
		{
			return this.BarChart3D.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the BarChart3D property to the default value.
		/// </summary>
		public void ResetBarChart3D()
		{
			this.BarChart3D = null;
		}


		/// <summary>
		/// Returns or sets an object with a set of properties on how the column chart looks like.
		/// </summary>
		[LocalizedDescription("SR_22")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [LocalizedCategory("SR_1")]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public ColumnChartAppearance ColumnChart 
		{
			get
			{
			    return (ColumnChartAppearance) chartTypeAppearance[(int) ChartType.ColumnChart];
			}
			set 
			{
				if (value == null)
					value = new ColumnChartAppearance(this);
			    chartTypeAppearance[(int) ChartType.ColumnChart] = value;
			    chartTypeAppearance[(int) ChartType.ColumnChart].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the ColumnChart property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeColumnChart()
		{
			return this.ColumnChart.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the ColumnChart property to the default value.
		/// </summary>
		public void ResetColumnChart()
		{
			this.ColumnChart = null;
		}

		/// <summary>
		/// Returns or sets an object with a set of properties on how the 3D column chart looks like.
		/// </summary>
        [LocalizedDescription("SR_23")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
        public ColumnChart3DAppearance ColumnChart3D 
		{
			get
			{
			    return (ColumnChart3DAppearance) chartTypeAppearance[(int) ChartType.ColumnChart3D];
			}
			set 
			{
				if (value == null)
					value = new ColumnChart3DAppearance(this);
			    chartTypeAppearance[(int) ChartType.ColumnChart3D] = value;
			    chartTypeAppearance[(int) ChartType.ColumnChart3D].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the ColumnChart3D property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeColumnChart3D()
		{
			return this.ColumnChart3D.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the ColumnChart3D property to the default value.
		/// </summary>
		public void ResetColumnChart3D()
		{
			this.ColumnChart3D = null;
		}

		/// <summary>
		/// Returns or sets an object with a set of properties on how the area chart looks like.
		/// </summary>
        [LocalizedDescription("SR_24")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
        public AreaChartAppearance AreaChart 
		{
			get	
			{
			    return (AreaChartAppearance) chartTypeAppearance[(int) ChartType.AreaChart];
			}
			set 
			{
				if (value == null)
					value = new AreaChartAppearance(this);
			    chartTypeAppearance[(int) ChartType.AreaChart] = value;
			    chartTypeAppearance[(int) ChartType.AreaChart].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the AreaChart property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeAreaChart()
		{
			return this.AreaChart.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the AreaChart property to the default value.
		/// </summary>
		public void ResetAreaChart()
		{
			this.AreaChart = null;
		}

		/// <summary>
        /// Returns or sets an object with a set of properties on how the heat map looks like.
		/// </summary>
        [LocalizedDescription("SR_26")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public HeatMapChartAppearance HeatMapChart 
		{
			get
			{
			    return (HeatMapChartAppearance) chartTypeAppearance[(int) ChartType.HeatMap];
			}
			set 
			{
				if (value == null)
					value = new HeatMapChartAppearance(this);
			    chartTypeAppearance[(int) ChartType.HeatMap] = value;
			    chartTypeAppearance[(int) ChartType.HeatMap].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the HeatMapChart property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeHeatMapChart()
		{
			return this.HeatMapChart.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the HeatMapChart property to the default value.
		/// </summary>
		public void ResetHeatMapChart()
		{
			this.HeatMapChart = null;
		}

		/// <summary>
		/// Returns or sets an object with a set of properties on how the 3D heat map looks like.
		/// </summary>
        [LocalizedDescription("SR_26")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        [TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
        public HeatMapChartAppearance HeatMapChart3D 
		{
			get
			{
			    // HeatMapChart3D uses the same HeatMap slot as HeatMapChart. Setting either one
			    // replaces the appearance for both.
			    return (HeatMapChartAppearance) chartTypeAppearance[(int) ChartType.HeatMap];
			}
			set 
			{
				if (value == null)
					value = new HeatMapChartAppearance(this);
			    chartTypeAppearance[(int) ChartType.HeatMap] = value;
			    chartTypeAppearance[(int) ChartType.HeatMap].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the HeatMapChart3D property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeHeatMapChart3D()
		{
			return this.HeatMapChart3D.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the HeatMapChart3D property to the default value.
		/// </summary>
		public void ResetHeatMapChart3D()
		{
			this.HeatMapChart3D = null;
		}

		/// <summary>
		/// Returns or sets an object with a set of properties on how the bubble chart looks like.
		/// </summary>
        [LocalizedDescription("SR_27")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
	    [TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public BubbleChartAppearance BubbleChart 
		{
			get
			{
			    return (BubbleChartAppearance) chartTypeAppearance[(int) ChartType.BubbleChart];
			}
			set 
			{
				if (value == null)
					value = new BubbleChartAppearance(this);
			    chartTypeAppearance[(int) ChartType.BubbleChart] = value;
			    chartTypeAppearance[(int) ChartType.BubbleChart].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}
		/// <summary>
		/// Returns whether to serialize the value of the BubbleChart property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeBubbleChart()
		{
			return this.BubbleChart.ShouldSerialize();
		}
		/// <summary>
		/// Resets the value of the BubbleChart property to the default value.
		/// </summary>
		public void ResetBubbleChart()
		{
			this.BubbleChart = null;
		}

		/// <summary>
		/// Returns or sets an object with a set of properties on how the OHLC chart looks like.
		/// </summary>
        [LocalizedDescription("SR_29")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public CandleChartAppearance CandleChart 
		{
			get
			{
			    return (CandleChartAppearance) chartTypeAppearance[(int) ChartType.CandleStickChart];
			}
			set 
			{
				if (value == null)
					value = new CandleChartAppearance(this);
			    chartTypeAppearance[(int) ChartType.CandleStickChart] = value;
			    chartTypeAppearance[(int) ChartType.CandleStickChart].SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the CandleChart property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeCandleChart()
		{
			return this.CandleChart.ShouldSerialize();
		}

		/// <summary>
		/// Resets the value of the CandleChart property to the default value.
		/// </summary>
		public void ResetCandleChart()
		{
			this.CandleChart = null;
		}

		/// <summary>
		/// Returns or sets an object that describes the appearance of the tooltips.
		/// </summary>
        [LocalizedDescription("SR_30")]
		[LocalizedCategory("SR_1")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		[TypeConverter(typeof(System.ComponentModel.ExpandableObjectConverter))]
		public WinTooltipAppearance Tooltips 
		{
			get
			{
				return tooltipAppearance;
			}
			set 
			{
				if (value == null)
					value = new WinTooltipAppearance(this);
			    tooltipAppearance = value;
			    tooltipAppearance.SetComponent(this);
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
		}

		/// <summary>
		/// Returns whether to serialize the value of the Tooltips property to code.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeTooltips()
		{
			return this.tooltipAppearance.ShouldSerialize();
		}
		/// <summary>
		/// Resets the value of the Tooltips property to the default value.
		/// </summary>
		public void ResetTooltips()
		{
			this.Tooltips = null;
		}

		private void UpdateComponentDesigner()
		{
			// Rebuilds the list of property names that the designer hides. It starts with every
			// ChartType name plus "StackChart", then removes the current type's name. Example:
			// with ColumnChart selected, the ColumnChart property stays visible and the other
			// per-type properties are hidden.
			propsToRemove.Clear();
            propsToRemove.AddRange(Enum.GetNames(typeof(ChartType)));
			propsToRemove.Add("StackChart");
			string chartName = chartType.ToString();
		    // For a type whose name contains "stack" in any case, the StackChart property also
		    // stays visible.
		    if (chartName.ToLower().IndexOf("stack") > -1)
			{
				propsToRemove.Remove( "StackChart" );
			}
			propsToRemove.Remove( chartName );
		    // Makes the property grid query the descriptors again, so the changed list takes
		    // effect.
		    TypeDescriptor.Refresh( this );

		}

		private void UltraWinChart_Load(object sender, EventArgs e)
		{
			// Designer updates wait for Load. Before that, InitializeChartTypeAppearance does
			// nothing, so ChartType changes made during construction or deserialization do not
			// refresh the descriptors.
			ultraChartReady = true;
			UpdateComponentDesigner();
		}

        #endregion //Properties

        #region IChartComponent interface members

        void IChartComponent.ResetDemoData()
        {
            this.chartCore.ResetDemoData();
        }

        /// <summary>
		/// Indicates that the control needs to completely redraw itself.
		/// </summary>
		/// <param name="cacheLevel">An indicator for the extent of recalculation that will be done during the next repaint.</param>
		void IChartComponent.Invalidate(Infragistics.UltraChart.Shared.Styles.CacheLevel cacheLevel)
		{
			// The level is stored before the switch because Paint reads it to decide whether to
			// rebuild.
			this.cacheLevel = cacheLevel;
			switch (cacheLevel)
			{
				case Infragistics.UltraChart.Shared.Styles.CacheLevel.NO_CHART :
				case Infragistics.UltraChart.Shared.Styles.CacheLevel.LAYOUT :
					Invalidate();
					break;
				case Infragistics.UltraChart.Shared.Styles.CacheLevel.DATA :
					Invalidate();
					break;
				// CacheLevel.ALL and any unlisted level reset highlight and adornment state and
				// mark ChartCore dirty. This is what makes the next Paint call DrawChart again.
				// NO_CHART, LAYOUT and DATA only repaint.
				default :
                    if (adornmentLayer != null)
                        adornmentLayer.highlightPrimitive = null;
                    adornmentLayer.Clear();
					chartCore.Dirty = true;
					Invalidate();
					break;
			}
		}

		void IChartComponent.ResizeAll()
		{
			this.chartCore.ResizeAllLayers();
		}

        /// <summary>
        /// Returns information about the chart primitive corresponding(if any) to the specified point.
        /// </summary>
        /// <param name="point">The point for which to get the information for.</param>
        /// <returns></returns>
        ChartDataEventArgs IChartComponent.GetChartInfoFromPoint(Point point)
        {
            Primitive prim = this.chartCore.GetChartPrimitiveFromPoint(point);
            return this.chartCore.GetChartInfoFromPrimitive(prim);
        }

        /// <summary>
        /// Returns the ChartAppearance object that corresponds to the passed in appearance type 
        /// argument.
        /// </summary>
        /// <param name="appearanceType">Indicates which appearance object to return.</param>
        /// <returns></returns>
        ChartAppearance IChartComponent.GetChartAppearance(ChartAppearanceTypes appearanceType)
        {
            // Maps an appearance kind to the instance stored now. After a property setter replaces
            // an object, callers get the new instance. Unknown kinds return null.
            switch (appearanceType)
            {
                case ChartAppearanceTypes.AreaChart:
                    return chartTypeAppearance[(int)ChartType.AreaChart];
                case ChartAppearanceTypes.AxisX:
                    return gridAppearance.X;
                case ChartAppearanceTypes.AxisY:
                    return gridAppearance.Y;
                case ChartAppearanceTypes.AxisZ:
                    return gridAppearance.Z;
                case ChartAppearanceTypes.BarChart:
                    return chartTypeAppearance[(int) ChartType.BarChart];
                case ChartAppearanceTypes.BarChart3D:
                    return chartTypeAppearance[(int) ChartType.BarChart3D];
                case ChartAppearanceTypes.Border:
                    return borderAppearance;
                case ChartAppearanceTypes.BubbleChart:
                    return chartTypeAppearance[(int) ChartType.BubbleChart];
                case ChartAppearanceTypes.ColorModel:
                    return colorAppearance;
                case ChartAppearanceTypes.ColumnChart:
                    return chartTypeAppearance[(int) ChartType.ColumnChart];
                case ChartAppearanceTypes.ColumnChart3D:
                    return chartTypeAppearance[(int) ChartType.ColumnChart3D];
                case ChartAppearanceTypes.Data:
                    return dataAppearance;
                case ChartAppearanceTypes.HeatMapChart:
                    return chartTypeAppearance[(int) ChartType.HeatMap];
                case ChartAppearanceTypes.Legend:
                    return legendAppearance;
                case ChartAppearanceTypes.LineChart:
                    return chartTypeAppearance[(int) ChartType.LineChart];
                case ChartAppearanceTypes.PieChart:
                    return chartTypeAppearance[(int) ChartType.PieChart];
                case ChartAppearanceTypes.ScatterChart:
                    return chartTypeAppearance[(int) ChartType.ScatterChart];
                case ChartAppearanceTypes.TitleBottom:
                    return titleAppearance[(int) TitleLocation.BOTTOM];
                case ChartAppearanceTypes.TitleLeft:
                    return titleAppearance[(int) TitleLocation.LEFT];
                case ChartAppearanceTypes.TitleRight:
                    return titleAppearance[(int) TitleLocation.RIGHT];
                case ChartAppearanceTypes.TitleTop:
                    return titleAppearance[(int) TitleLocation.TOP];
                case ChartAppearanceTypes.Tooltip:
                    return tooltipAppearance;
                case ChartAppearanceTypes.View3D:
                    return view3dAppearance;
                case ChartAppearanceTypes.CandleChart:
                    return chartTypeAppearance[(int)ChartType.CandleStickChart];
                case ChartAppearanceTypes.ChartGrid:
                    return gridAppearance;
                default:
                    return null;
            }
        }


        /// <summary>
        /// Invoked when the chart object's AppearanceChanged event is raised.
        /// </summary>
        void IChartComponent.OnAppearanceChanged()
        {
            // We may get appearance changed event when the inline ediitor is active. At that point, 
            // we don't have an active secondary service proveder and so calling will cause
            // an exception. So check whether we are in design mode first.
            //
            if (this.DesignMode)
            {
                // The change service is used only in design mode and only if it is available. At
                // run time this method does nothing.
                IComponentChangeService o = this.GetService(typeof(IComponentChangeService)) as IComponentChangeService;
                if (null != o)
                    o.OnComponentChanged(this, null, null, null);
            }
        }

        /// <summary>
        /// Used to get additional information provided by the chart control.
        /// Returns an property browser item descriptors to be removed from the
        /// property browser.
        /// </summary>
        /// <returns>An array of Property Browser item descriptors to be removed.</returns>
        object IChartComponent.GetComponentInfo()
        {
            // Returns the live list, not a copy, so it reflects the latest UpdateComponentDesigner
            // call.
            return this.propsToRemove;
        }

        /// <summary>
        /// Returns the data source of the chart's data appearance.
        /// </summary>
        /// <returns></returns>
        object IChartComponent.GetDataRef()
        {
            return this.dataAppearance.DataSource;
        }
	    #endregion //IChartComponent interface members 	

		#region IUltraLicensedComponent members

		Infragistics.Win.UltraWinChart.WinChartHelper.Shared.UltraLicense IUltraLicensedComponent.License
		{
			get
			{
				return this.license;
			}
		}

		#endregion //IUltraLicensedComponent members

		[ParenthesizePropertyName(true)]
		[LocalizedDescription("SR_32")]
		[LocalizedCategory("SR_1")]
		[DesignOnly(true)]
		[Editor(typeof(Infragistics.Win.UltraWinChart.WinChartHelper.Shared.AboutDialogEditor), typeof(System.Drawing.Design.UITypeEditor))]
		[EditorBrowsable(EditorBrowsableState.Never)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public object About
		{
			get
			{
				// Always null. The property exists only so the designer can show the about editor.
				return null;
			}
		}

		#region IChartComponent Members

		/// <summary>
		/// Used to determine if we are in design mode.
		/// </summary>
		/// <returns>True when the component is sited in design mode.</returns>
		public bool IsDesignMode()
		{
			return this.DesignMode;
		}

		#endregion

		#region Private Member Variables
		private ChartCore			chartCore;
		private ChartLayer			chartLayer;
		private TitleLayer			titleLayer;
		private	BorderLayer			borderLayer;
		private AdornmentLayer		adornmentLayer;
        private CrossHairLayer		crossHair;

		private BorderAppearance	borderAppearance;
		private LegendAppearance	legendAppearance;
		private ChartGridAppearance	gridAppearance;
		private ColorAppearance		colorAppearance;
		private DataAppearance		dataAppearance;
        private WinTooltipAppearance tooltipAppearance;
		private View3DAppearance	view3dAppearance;

		private ChartRender			renderCS;
        private ChartRender         renderCSForAdornments;
		
		private CacheLevel			cacheLevel;

		/// <summary>
		/// Working copies of the 3D rotation and scale. They are seeded on Alt press and written
		/// back to view3dAppearance while dragging or scrolling.
		/// </summary>
		private float xtheta = 0.0f;
		private float ytheta = 0.0f;
		private float scale = 0.0f;

		/// <summary>
		/// Last mouse position in client coordinates, used as the base for each rotation step.
		/// </summary>
		private int prevx;
		private int prevy;
		#endregion //Private Member Variables

		#region Scrolling
		protected override void OnKeyDown(KeyEventArgs e)
		{
            // Pressing Alt seeds xtheta, ytheta and scale from the current View3DAppearance.
            // Rotation and zoom then continue from the angles and scale shown, not from zero.
            if (this.chartCore.Is3D && e.Alt)
			{
				keyDown = true;
				xtheta = view3dAppearance.XRotation;
				ytheta = view3dAppearance.YRotation;
				scale = view3dAppearance.Scale;
			}
			base.OnKeyDown (e);
		}

		protected override void OnKeyUp(KeyEventArgs e)
		{
            
            // Releasing any key ends rotate and zoom mode on a 3D chart, not only releasing Alt.
            if (this.chartCore.Is3D)
			{
				keyDown = false;
			}
			base.OnKeyUp (e);
		}
		
		/// <summary>
		/// True while Alt-driven 3D rotation and zoom mode is active.
		/// </summary>
		bool keyDown;

		protected override void OnMouseMove(MouseEventArgs e)
		{
			// Rotation needs all three conditions: a 3D chart, Alt held (keyDown), and the left
			// button down. Plain mouse moves only update prevx and prevy.
			if (this.chartCore.Is3D && keyDown && e.Button == MouseButtons.Left)
			{
				// Dragging rotates by a share of 360 degrees. Vertical movement is scaled by Width
				// and horizontal movement by Height. Example: Width 400 and a drag 40 px upward
				// add 40 * 360 / 400 = 36 degrees to XRotation.
				xtheta += ((float) (prevy - e.Y) * 360.0f / (float) Width);
				ytheta += ((float) (prevx - e.X) * 360.0f / (float) Height);

				view3dAppearance.XRotation = xtheta;
				view3dAppearance.YRotation = ytheta;
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
			// The previous position is updated on every move, rotating or not. Each drag step is
			// then measured from the last event, not from where the drag started.
			prevx = e.X;
			prevy = e.Y;

			base.OnMouseMove (e);
		}

		/// <summary>
		/// Records the press point so the first drag step measures from where the button went down,
		/// not from an older position.
		/// </summary>
		protected override void OnMouseDown(MouseEventArgs e)
		{
			prevx = e.X;
			prevy = e.Y;
			base.OnMouseDown(e);
		}

		protected override void OnMouseWheel(MouseEventArgs e)
		{
			// Each wheel event changes the scale by exactly 5 in the direction of Delta, whatever
			// its size. A Delta of 240 still changes the scale by 5, and a Delta of 0 changes
			// nothing.
			if (this.chartCore.Is3D && keyDown)
			{
				if (e.Delta > 0)
					this.scale += 5.0f;
				if (e.Delta < 0)
					this.scale -= 5.0f;
				view3dAppearance.Scale = scale;
				((IChartComponent)this).Invalidate(CacheLevel.ALL);
			}
			base.OnMouseWheel (e);
		}
		#endregion //Scrolling

		#region Lost focus
		protected override void OnLostFocus(System.EventArgs e)
		{
			base.OnLostFocus(e);
			// Sends a synthetic move with no button pressed, at (-10, -10) outside the client
			// area. Mouse move handlers then see the pointer as off the chart. Because no button
			// is pressed, it cannot rotate the chart.
			OnMouseMove(new MouseEventArgs(MouseButtons.None, 0, -10, -10, 0));
		}
		#endregion //Lost focus

		#region Mouse events
		private PrimitiveShape OldHitPrimitive = null;
		private Color oldFillColor;
		private Color oldDrawColor;

		/// <summary>
		/// Restores the colours saved by HilightNewOne. This only happens while HighlightDataPoint
		/// is still true. If highlighting was turned off in between, the primitive keeps its
		/// highlight colours.
		/// </summary>
		private void UnliteOldOne()
		{
			if (OldHitPrimitive != null)
			{
				if (tooltipAppearance.HighlightDataPoint)
				{
					OldHitPrimitive.fillColor = this.oldFillColor;
					OldHitPrimitive.drawColor = this.oldDrawColor;

					// Make sure the current primitve is of the right type to pass it on to the hit test.
					//
					if ( OldHitPrimitive is Infragistics.UltraChart.Core.Primitives.FennebexOff )
					{
						// Every face is restored to the single saved oldFillColor. After
						// HilightNewOne that value holds the colour of the last face it visited.
						Face [] faces = ((Infragistics.UltraChart.Core.Primitives.FennebexOff)OldHitPrimitive).face;
						foreach ( Face face in faces )
							face.color = this.oldFillColor;
					}
				}
			}
		}

		private void HilightNewOne(PrimitiveShape hitPrimitive)
		{
			// Re-hovering the same primitive does nothing, so the saved original colours are not
			// overwritten with highlight colours.
			if (!object.ReferenceEquals(OldHitPrimitive, hitPrimitive))
			{
				if (this.tooltipAppearance.HighlightDataPoint)
				{
					// The original colours must be saved before they are overwritten, because
					// UnliteOldOne restores from these fields.
					this.oldFillColor = hitPrimitive.fillColor;
					this.oldDrawColor = hitPrimitive.drawColor;

					hitPrimitive.fillColor = this.Tooltips.HighlightFillColor;
					// With the CustomLinear colour model the outline is drawn black at thickness 2
					// instead of in the fill colour.
					if (this.ColorModel.ModelStyle == ColorModels.CustomLinear)
					{
						hitPrimitive.drawColor = Color.Black;
						hitPrimitive.drawThickness = 2;
					}
					else
						hitPrimitive.drawColor = this.Tooltips.HighlightFillColor;

					// Make sure the current primitve is of the right type to pass it on to the hit test.
					//
					if ( hitPrimitive is Infragistics.UltraChart.Core.Primitives.FennebexOff )
					{
						Face [] faces = ((Infragistics.UltraChart.Core.Primitives.FennebexOff)hitPrimitive).face;
						foreach ( Face face in faces )
						{
							// oldFillColor is overwritten on each face, so after the loop it holds
							// only the last face's original colour.
							this.oldFillColor = face.color;
							face.color = this.Tooltips.HighlightFillColor;
						}
					}
				}

				// A repaint is requested only for primitives that map to a data cell, meaning both
				// row and column are not -1. It uses CacheLevel.DATA, so the existing scene graph
				// is re-rendered without being rebuilt.
				if ( hitPrimitive.row != -1 && hitPrimitive.column != -1 )
					((IChartComponent)this).Invalidate( CacheLevel.DATA );
			}
		}
		#endregion //Mouse events

		private void UltraWinChart_Click(object sender, EventArgs e)
		{
		}

		/// <summary>
		/// Raises the ChartDataClicked event.
		/// </summary>
		protected void OnChartDataClicked(ChartDataEventArgs e)
		{
			if (ChartDataClicked != null)
				ChartDataClicked(this, e);
		} // OnChartDataClicked()

		#region SaveTo (string, ImageFormat) Method
		/// <summary> 
		/// Saves the rendering of the chart as a bitmap to a file at the path specified.  
		/// </summary> 
		/// <param name="filePath">The file path to save the file to.</param>
		/// <param name="imageType">The image format to save the image file as.</param> 
		public void SaveTo(string filePath, ImageFormat imageType)
		{
			try
			{
				// File.Create overwrites any existing file at the path.
				FileStream fs = File.Create(filePath);
				this.SaveTo(fs, imageType);
				fs.Close();
			}
			catch (PathInvalidException ex)
			{
				throw ex;
			}
			catch (Exception ex)
			{
				throw ex;
			}
		}
		#endregion SaveTo (string, ImageFormat) Method

	#region SaveTo (Streeam, ImageFormat) Method
		/// <summary> 
		/// Saves the rendering of the chart as a bimap to the stream specified. 
		/// </summary> 
		/// <param name="stream">The file stream to save the file to.</param>
		/// <param name="imageType">The image format to save the image file as.</param> 
		public void SaveTo(Stream stream, ImageFormat imageType)
		{
			// The chart is sized to the control and rebuilt before saving, so the image matches
			// the on-screen size. The stream is left open for the caller.
			this.chartCore.SetSize(this.Width, this.Height);
			this.chartCore.DrawChart();
			renderCS.RenderChart(chartCore.SceneGraph, Width, Height);
			try
			{
				 this.renderCS.GetImage().Save(stream, imageType);
			}
			catch (PathInvalidException ex)
			{
				throw ex;
			}
			catch (Exception ex)
			{
				throw ex;
			}
		}
		#endregion SaveTo (Streeam, ImageFormat) Method

        #region Properties that are overridden with browsable=false

        /// <summary>
        /// Returns or sets whether the control is a valid control to receive focus when the focus switches.
        /// </summary>
        [Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
        public new bool CausesValidation
        {
            get { return base.CausesValidation; }
            set { base.CausesValidation = value; }
        }


        /// <summary>
        /// Returns or sets the font used to display text in the control.
        /// </summary>
        [Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
        public override System.Drawing.Font Font
        {
            get { return base.Font; }
            set { base.Font = value; }
        }


        /// <summary>
        /// Returns or sets the foreground color of the control.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public override System.Drawing.Color ForeColor
        {
            get { return base.ForeColor; }
            set { base.ForeColor = value; }
        }


        /// <summary>
        /// Returns or sets whether the container will allow the user to scroll to any controls placed outside of its visible boundaries
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public override bool AutoScroll
        {
            get { return base.AutoScroll; }
            set { base.AutoScroll = value; }
        }


        /// <summary>
        /// <p class="body">Returns/sets the Size that will be used to calculate the AutoScrollMinSize when controls are added to the Container. AutoScrollMargin is not set until the AutoScrollMargin has been read or set by the user</p>
        /// </summary> 
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public System.Drawing.Size AutoScrollMargin
        {
            get { return base.AutoScrollMargin; }
            set { base.AutoScrollMargin = value; }
        }


        /// <summary>
        /// <p class="body">Returns or sets the location of the auto scroll position.  The location it returns is not negated like it is internally</p>
        /// </summary> 
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public System.Drawing.Point AutoScrollPosition
        {
            get { return base.AutoScrollPosition; }
            set { base.AutoScrollPosition = value; }
        }


        /// <summary>
        /// <p class="body">Returns or sets the minimum Size that AutoScrolling will use</p>
        /// </summary> 
        [Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
        public System.Drawing.Size AutoScrollMinSize
        {
            get { return base.AutoScrollMinSize; }
            set { base.AutoScrollMinSize = value; }
        }
        

        /// <summary>
        /// <p class="body">Gets the tab order of the control within its container.</p>
        /// </summary>
        [Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
        public new int TabIndex
        {            
            get { return base.TabIndex; }
            set { base.TabIndex = value; }
        }

        /// <summary>
        /// Gets or sets a value indicating whether the user can give the focus to this control using the TAB key.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public new bool TabStop
        {                        
            get { return base.TabStop;}
            set { base.TabStop = value;}
        }

        #endregion // Properties that are overridden with browsable=false


        #region Events that are overridden with browsable=false

        /// <summary>
        /// Occurs when the <see cref="TabIndex"/> property has been changed.
        /// </summary>
        [Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
        public new event System.EventHandler TabIndexChanged;


        /// <summary>
        /// Occurs when the <see cref="TabStop"/> property has been changed.
        /// </summary>
        [Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
        public new event System.EventHandler TabStopChanged;


        /// <summary>
        /// Occurs when the control enters the focus.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public new event System.EventHandler Enter;


        /// <summary>
        /// Occurs when the control loses focus.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public new event System.EventHandler Leave;


        /// <summary>
        /// Occurs when the control is validating.
        /// The default behavior is that when focus switches and <see cref="CausesValidation"/> is set to true, validation occurs.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public new event System.EventHandler Validating;


        /// <summary>
        /// Occurs when the control is finished validating.
        /// Raised after <see cref="Validating"/> has been raised and validating did not cancel.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public new event System.EventHandler Validated;


        /// <summary>
        /// Occurs when the <see cref="CausesValidation"/> property has changed.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public new event System.EventHandler CausesValidationChanged;


        /// <summary>
        /// Occurs when the <see cref="Text"/> property has changed.
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public new event System.EventHandler TextChanged;


        /// <summary>
        /// Occurs when the user is pressing a key and the control has focus
        /// </summary>
        [Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
        public new event System.EventHandler KeyDown;


        /// <summary>
        /// Occurs when the user is pressing a key and the control has focus
        /// </summary>
        [EditorBrowsable(EditorBrowsableState.Never), Browsable(false)]
        public new event System.EventHandler KeyPress;


        /// <summary>
        /// Occurs when the user is releasing a key and the control has focus
        /// </summary>
        [Browsable(false), EditorBrowsable(EditorBrowsableState.Never)]
        public new event System.EventHandler KeyUp;

        #endregion // Events that are overridden with browsable=false
	}
}
