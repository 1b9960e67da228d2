/*
 * Holds the chart's default settings as static readonly fields, along with the names of the format
 * tags that label, legend and tooltip strings embed. A tag is written between TagStart and TagEnd,
 * with an optional format after FormatSeperater. So "<DATA_VALUE:#0.0>" names the tag DATA_VALUE
 * with the format #0.0. Each Font field is a single shared instance created when the class is
 * first touched, so a caller that disposes one breaks every later user of it.
 */
using System;
using System.Drawing;
using System.Drawing.Text;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Resources
{	
	/// <summary>
	/// Fields are static readonly rather than const, so they are read at run time and may hold
	/// Font, Color and Size values that have no compile-time literal.
	/// </summary>
	public class DefaultConstants
	{
		/// <summary>
		/// Every font here uses GraphicsUnit.Pixel, so 12 means twelve device pixels, not points.
		/// </summary>
		public static readonly Font DefaultChartErrorFont = new Font("Arial",12, GraphicsUnit.Pixel);
		/// <summary>
		/// Width 400 and height 300, a 4:3 ratio.
		/// </summary>
		public static readonly Size DefaultChartSize = new Size(400,300);
		public static readonly bool DefaultEnableFadingEffect = false;
		/// <summary>
		/// The leading slash makes the path root-relative rather than relative to the current page.
		/// </summary>
		public static readonly string DefaultJavaScriptFileName = @"/aspnet_client/infragistics/JavaScript/ig_lib.js";
		public static readonly string DefaultImagePipeName = "/hita";

		//CUSTOM DEFAULTS
		// for axis label formatting
		public static readonly string EnvItemLabel = "ITEM_LABEL";
		/// <summary>
		/// The Env fields are bare tag names. The format strings below wrap them in angle brackets,
		/// so EnvDataValue appears as &lt;DATA_VALUE&gt;.
		/// </summary>
		public static readonly string EnvDataValue = "DATA_VALUE";
		#region Data record properties

		public static readonly string EnvDataValue2 = "DATA_VALUE2";
		#endregion
		/// <summary>
		/// PERCENT_VALUE is the tag that the pie label formats below format with ##.##.
		/// </summary>
		public static readonly string EnvPercentValue = "PERCENT_VALUE";
		public static readonly string EnvSeriesLabel = "SERIES_LABEL";
		public static readonly string EnvTodayDate = "TODAY_DATE";
		public static readonly string EnvTodayDatetime = "TODAY_DATETIME";
		/// <summary>
		/// The row and column tags are the ones DefaultTooltipFormatRowColumnPlusData embeds.
		/// </summary>
		public static readonly string EnvDataRow = "DATA_ROW";
		public static readonly string EnvDataColumn = "DATA_COLUMN";
		#region Binned data in SOM
		/// <summary>
		/// Tag names for the X, Y and radius values of binned data.
		/// </summary>
		public static readonly string ENV_DATA_VALUE_X = "DATA_VALUE_X";
		public static readonly string ENV_DATA_VALUE_Y = "DATA_VALUE_Y";
		public static readonly string ENV_DATA_VALUE_RADIUS  = "DATA_VALUE_RADIUS";
		/// <summary>
		/// Holds the same text as EnvDataValue, so both fields name one tag and no lookup by name
		/// can tell them apart.
		/// </summary>
		public static readonly string ENV_DATA_VALUE = "DATA_VALUE";
		#endregion		//general
		/// <summary>
		/// ColumnChart has value 0, the same value that ChartType.Pie aliases.
		/// </summary>
		public static readonly ChartType DefaultChartType = ChartType.ColumnChart;
		public static readonly Color DefaultBorderColor = Color.DarkBlue;
		public static readonly int DefaultBorderThickness = 0;
		public static readonly LineDrawStyle DefaultBorderDrawStyle = LineDrawStyle.Solid;
		/// <summary>
		/// Same 12-pixel Arial as the error font, but a separate Font instance.
		/// </summary>
		public static readonly Font DefaultDemoDisclaimerFont = new System.Drawing.Font("Arial", 12, GraphicsUnit.Pixel);
		public static readonly LabelStyle DefaultDemoDisclaimerLabelStyle = LabelStyle.Center;
		//validation and editor constants
		public static readonly Font DefaultTextFont = new Font("Arial", 8, GraphicsUnit.Pixel);
		/// <summary>
		/// Labels default to 8-pixel Arial, the size DefaultTextFont also uses.
		/// </summary>
		public static readonly Font DefaultLabelFont = new Font("Arial", 8, GraphicsUnit.Pixel);
		public static readonly Color DefaultTextColor = Color.Black;
		public static readonly TextOrientation DefaultTextOrientation = TextOrientation.Horizontal;
		public static readonly bool DefaultTextWrapText = false;
		/// <summary>
		/// Centering on both axes places text in the middle of its box.
		/// </summary>
		public static readonly StringAlignment DefaultTextHorizontalAlign = StringAlignment.Center;
		public static readonly StringAlignment DefaultTextVerticalAlign = StringAlignment.Center;
		/// <summary>
		/// MiddleCenter is the ContentAlignment counterpart of the centered StringAlignment pair
		/// above.
		/// </summary>
		public static readonly System.Drawing.ContentAlignment DefaultTitleTextAlignment = System.Drawing.ContentAlignment.MiddleCenter;
		public static readonly bool DefaultTextClipText = false;
		public static readonly bool DefaultTextFontSizeBestFit = false;
		/// <summary>
		/// An angle of 0 leaves text unrotated.
		/// </summary>
		public static readonly int DefaultTextRotationAngle = 0;
		
		//Validation constants
		public static readonly int DefaultMarginsMax = 100;

		//title constants
		public static readonly int DefaultTopTitleHeight = 0;
		/// <summary>
		/// Side titles start with zero width, matching the zero height of the top and bottom
		/// titles.
		/// </summary>
		public static readonly int DefaultLeftTitleWidth = 0;
		public static readonly int DefaultRightTitleWidth = 0;
		public static readonly int DefaultBottomTitleHeight = 0;
		/// <summary>
		/// All four titles start hidden.
		/// </summary>
		public static readonly bool DefaultTopTitleVisible = false;
		public static readonly bool DefaultLeftTitleVisible = false;
		public static readonly bool DefaultRightTitleVisible = false;
		public static readonly bool DefaultBottomTitleVisible = false; 
		public static readonly TextOrientation DefaultTopTitleOrientation = TextOrientation.Horizontal;  
		/// <summary>
		/// Side titles default to vertical text, the left one facing left and the right one facing
		/// right, while top and bottom titles stay horizontal.
		/// </summary>
		public static readonly TextOrientation DefaultLeftTitleOrientation = TextOrientation.VerticalLeftFacing;  
		public static readonly TextOrientation DefaultRightTitleOrientation = TextOrientation.VerticalRightFacing; 
		public static readonly TextOrientation DefaultBottomTitleOrientation = TextOrientation.Horizontal; 
		public static readonly Color DefaultTitleLayerBackgroundColor = Color.White;  
		/// <summary>
		/// Titles use 10-pixel Arial; DefaultTitleFontFooter drops this to 8 pixels.
		/// </summary>
		public static readonly Font DefaultTitleFont = new Font("Arial",10, GraphicsUnit.Pixel);
		public static readonly Font DefaultTitleFontFooter = new Font("Arial", 8, GraphicsUnit.Pixel);
		public static readonly Color DefaultTitleFontColor = Color.Black;
		/// <summary>
		/// All four margins are 5, so argument order does not matter here.
		/// </summary>
		public static readonly Margins DefaultTitleMargins = new Margins(5,5,5,5);
		/// <summary>
		/// Int32.MaxValue leaves no practical upper bound; any int arithmetic that adds to this
		/// value overflows.
		/// </summary>
		public static readonly int DefaultTitleExtentMax = Int32.MaxValue;

		//color constants
		public static readonly ColorModels DefaultColorModel = ColorModels.PureRandom;
		public static readonly ColorScaling DefaultColorScaling = ColorScaling.None;
		/// <summary>
		/// The range runs from a Red start to a Blue end.
		/// </summary>
		public static readonly Color DefaultColorStart = Color.Red;
		public static readonly Color DefaultColorEnd = System.Drawing.Color.Blue;
		public static readonly bool DefaultColorGrayscale = false;
		/// <summary>
		/// 255 is the largest byte value, meaning fully opaque.
		/// </summary>
		public static readonly byte DefaultColorAlpha = 255;

		//data constants
		public static readonly bool DefaultDataUseRowLabels = false;
		/// <summary>
		/// Index 0 is the first column.
		/// </summary>
		public static readonly int DefaultDataRowLabelsColumn = 0;
		public static readonly bool DefaultDataSwapRowsAndColumns = false;
		/// <summary>
		/// 5000 is the upper bound for column indexes.
		/// </summary>
		public static readonly int DefaultColumnIndexMax = 5000;
		public static readonly string DefaultDataMember = ".";

		//legend constants
		public static readonly Font DefaultLegendTextFont = new Font("Arial",8, GraphicsUnit.Pixel);
		/// <summary>
		/// Legend text shows only the item label tag.
		/// </summary>
		public static readonly string DefaultLegendFormatString = "<ITEM_LABEL>";
		public static readonly Color DefaultLegendTextColor = Color.Black;
		/// <summary>
		/// Lavender background with a White border whose thickness is 0.
		/// </summary>
		public static readonly Color DefaultLegendBackgroundColor = Color.Lavender;
		public static readonly Color DefaultLegendBorderColor = Color.White;
		public static readonly int DefaultLegendBorderThickness = 0;
		/// <summary>
		/// Unlike the title margins, the four legend margins are not all equal, so argument order
		/// matters.
		/// </summary>
		public static readonly Margins DefaultLegendMargins = new Margins (4,5,3,3);
		public static readonly bool DefaultLegendVisible = false;
		/// <summary>
		/// A percentage on a 0 to 100 scale, set to 30.
		/// </summary>
		public static readonly int DefaultLegendSpanPercent = 30;
		/// <summary>
		/// Right has value 2 in LegendLocation.
		/// </summary>
		public static readonly LegendLocation DefaultLegendLocation = LegendLocation.Right;
		public static readonly LineDrawStyle DefaultLegendDrawStyle = LineDrawStyle.Solid;
		public static readonly bool DefaultLegendFontSizeBestFit = false;

		//axis constants
		public static readonly int DefaultAxisDrawStyle = 0;
		/// <summary>
		/// DataInterval is value 0 of AxisTickStyle.
		/// </summary>
		public static readonly AxisTickStyle DefaultAxisTickStyle = AxisTickStyle.DataInterval;
		public static readonly LineStyle DefaultAxisLineStyle = LineStyle.Auto;
		/// <summary>
		/// A fraction, so 0.05 means 5 percent.
		/// </summary>
		public static readonly double DefaultAxisTickDistanceDefaultPercentage = 0.05;
		public static readonly double DefaultAxisTickInterval = 0.0;
		public static readonly int DefaultAxisThickness = 1;
		public static readonly bool DefaultAxisVisible = true;
		/// <summary>
		/// Axis extent 35, capped by DefaultAxisExtentMax at Int32.MaxValue.
		/// </summary>
		public static readonly int DefaultAxisExtent = 35;
		public static readonly int DefaultAxisExtentMax = Int32.MaxValue;
		/// <summary>
		/// Major and minor grid lines both start hidden.
		/// </summary>
		public static readonly bool DefaultAxisMajorGridLineVisible = false;
		public static readonly bool DefaultAxisMinorGridLineVisible = false;
		public static readonly Color DefaultAxisMinorGridLineColor = Color.LightGray;
		public static readonly Color DefaultAxisMajorGridLineColor = Color.DarkGray;
		public static readonly LineStyle DefaultAxisMajorGridLineStyle = LineStyle.Auto;
		public static readonly LineStyle DefaultAxisMinorGridLineStyle = LineStyle.Auto;
		public static readonly string DefaultAxisLabelFormat = "<ITEM_LABEL>";
		public static readonly string DefaultSeriesLabelFormat = "<SERIES_LABEL>";
		public static readonly string DefaultZeroLabelFormat = "";
		/// <summary>
		/// The format #0.0 keeps exactly one decimal and at least one integer digit: 25 becomes
		/// 25.0 and 0.46 becomes 0.5.
		/// </summary>
		public static readonly string DefaultValueLabelFormat = "<DATA_VALUE:#0.0>";
		public static readonly string DefaultAxisLabelFormatData = "<DATA_VALUE:#0.0>";
		public static readonly string DefaultAxisLabelFormatItem = "<ITEM_LABEL>";
		/// <summary>
		/// Item label and value are separated by one space, so an item A with value 3 renders as "A
		/// 3.0".
		/// </summary>
		public static readonly string DefaultAxisLabelFormatItemData = "<ITEM_LABEL> <DATA_VALUE:#0.0>";
		public static readonly string DefaultAxisLabelFormatSeries = "<SERIES_LABEL>";
		/// <summary>
		/// ItemLabel (value 1) matches the &lt;ITEM_LABEL&gt; strings above.
		/// </summary>
		public static readonly AxisItemLabelFormat DefaultAxisLabelItemFormat = AxisItemLabelFormat.ItemLabel;
		public static readonly AxisSeriesLabelFormat DefaultAxisLabelSeriesFormat = AxisSeriesLabelFormat.SeriesLabel;
		public static readonly Font DefaultAxisLabelFont = new Font("Arial",8, GraphicsUnit.Pixel);
		//labelstyles for our x, y, and z axis
		public static readonly LabelStyle DefaultAxisXLabelStyle = LabelStyle.Right;
		public static readonly LabelStyle DefaultAxisYLabelStyle = LabelStyle.Left;
		public static readonly LabelStyle DefaultAxisZLabelStyle = LabelStyle.Right;
		/// <summary>
		/// Same text as DefaultAxisLabelFormatData and DefaultValueLabelFormat.
		/// </summary>
		public static readonly string DefaultAxisLabelFormatLinear = "<DATA_VALUE:#0.0>";
		public static readonly string DefaultAxisLabelFormatSet = "<ITEM_LABEL>";
		public static readonly bool DefaultAxisLabelVisible = true;

        public static readonly bool DefaultAxisExpandLabelsToBoundaries = false;

		//line constants
		public static readonly int DefaultLineLineThickness = 2;
		public static readonly LineCapStyle DefaultLineStartStyle = LineCapStyle.NoAnchor;
		public static readonly LineCapStyle DefaultLineEndStyle = LineCapStyle.NoAnchor;
		public static readonly LineDrawStyle DefaultLineDrawStyle = LineDrawStyle.Solid;
		public static readonly bool DefaultLineMidPointAnchors = true;
		/// <summary>
		/// Int32.MaxValue again leaves line thickness without a practical cap.
		/// </summary>
		public static readonly int DefaultLineLineThicknessMax = Int32.MaxValue;

		// LineChart constants
		public static readonly int DefaultLineChartLineThickness = 2;
		public static readonly LineCapStyle DefaultLineChartStartStyle = LineCapStyle.NoAnchor;
		public static readonly LineCapStyle DefaultLineChartEndStyle = LineCapStyle.NoAnchor;
		public static readonly LineDrawStyle DefaultLineChartDrawStyle = LineDrawStyle.Solid;
		public static readonly bool DefaultLineChartMidPointAnchors = true;

		// AreaChart constants
		public static readonly int DefaultAreaChartLineThickness = 1;
		public static readonly LineCapStyle DefaultAreaChartStartStyle = LineCapStyle.NoAnchor;
		public static readonly LineCapStyle DefaultAreaChartEndStyle = LineCapStyle.NoAnchor;
		public static readonly LineDrawStyle DefaultAreaChartDrawStyle = LineDrawStyle.Solid;
		public static readonly bool DefaultAreaChartMidPointAnchors = true;

		// ScatterChart constants
		public static readonly SymbolIcon DefaultScatterChartSymbolIcon = SymbolIcon.Circle;
		public static readonly char DefaultScatterChartSymbol = System.Convert.ToChar(0x51);
		public static readonly SymbolIconSize DefaultScatterChartSymbolIconSize = SymbolIconSize.Medium;
		/// <summary>
		/// The size is (float)SymbolIconSize.Medium, 11 pixels, so changing that enum value also
		/// changes this font.
		/// </summary>
		public static readonly Font DefaultScatterChartSymbolFont = new Font("Marlett", (float)SymbolIconSize.Medium, GraphicsUnit.Pixel);
		/// <summary>
		/// X comes from column 0 and Y from column 1.
		/// </summary>
		public static readonly int DefaultScatterChartColumnX = 0;
		public static readonly int DefaultScatterChartColumnY = 1;
		public static readonly bool DefaultScatterChartUseGroupByColumn = false;
		public static readonly int DefaultScatterChartGroupByColumn = 0;
		public static readonly bool DefaultScatterChartConnectWithLines = false;

		// BubbleChart constants
		public static readonly int DefaultBubbleChartColumnX = 0;
		public static readonly int DefaultBubbleChartColumnY = 1;
		public static readonly int DefaultBubbleChartColumnZ = 2;
		/// <summary>
		/// The color cue column, 2, is the same index as the Z column.
		/// </summary>
		public static readonly int DefaultBubbleChartColorCueColumn = 2;
		public static readonly int DefaultBubbleChartColumnR = 3;
		/// <summary>
		/// InvertedTriangle has value 3 in BubbleShape.
		/// </summary>
		public static readonly BubbleShape DefaultBubbleDefaultBubbleShape = BubbleShape.InvertedTriangle;

		// BarColumnChart constants
		public static readonly int DefaultBarColumnInterSpacing = 2;
		public static readonly int DefaultBarColumnSeriesSpacing = 8;
		public static readonly int DefaultBarColumnInterSpacingMax = 99999;
		public static readonly int DefaultBarColumnSeriesSpacingMax = 99999;

		//PieChart constants
		public static readonly int DefaultPieChartDataColIndex = 0;
		/// <summary>
		/// Data column 0, start angle 0, and break distance 5 percent.
		/// </summary>
		public static readonly int DefaultPieChartStartAngle = 0;
		public static readonly int DefaultPieChartBreakDistancePercentage = 5;
		public static readonly bool DefaultPieChartBreakAllSlices = false;
		public static readonly bool DefaultPieChartBreakAlternatingSlices = false;
		/// <summary>
		/// Typed double, unlike the int percentages around it.
		/// </summary>
		public static readonly double DefaultPieChartOthersCategoryPercent = 0;
		public static readonly bool DefaultPieChartBreakOthersSlice = false;
		public static readonly LabelStyle DefaultPieChartLabelStyle = LabelStyle.Center;
		public static readonly int DefaultPieChartLeaderLineThickness = 1;
		public static readonly LineStyle DefaultPieChartLineStyle = LineStyle.Auto;
		public static readonly bool DefaultPieChartLeaderLines = true;
		public static readonly int DefaultPieChartLabelBorderThickness = 0;
		public static readonly LineDrawStyle DefaultPieChartLabelBorderDrawStyle =  LineDrawStyle.Solid;
		public static readonly Color DefaultPieChartLabelBorderColor = Color.Black;
		public static readonly Color DefaultPieChartLabelFillColor = Color.Transparent;
		/// <summary>
		/// Each tag string matches one PieLabelFormat member; PercentValue is the default, set
		/// below.
		/// </summary>
		public static readonly string DefaultPieChartLabelPercentValue = "<PERCENT_VALUE>";
		public static readonly string DefaultPieChartLabelDataValue = "<DATA_VALUE>";
		public static readonly string DefaultPieChartLabelItemLabel = "<ITEM_LABEL>";
		/// <summary>
		/// The format ##.## drops leading and trailing zeros: 33.333 gives 33.33, 50 gives 50, and
		/// 0.25 gives .25. The trailing % sits outside the tag, so it is literal text.
		/// </summary>
		public static readonly string DefaultPieChartLabelLabelandPercent = "<ITEM_LABEL>: <PERCENT_VALUE:##.##>%";
		public static readonly PieLabelFormat DefaultPieChartLabelFormat = PieLabelFormat.PercentValue;
		public static readonly int DefaultPieThickness = 1;

		//HeatMapChart constants		
		public static readonly HeatMapRenderQuality DefaultHeatMapRenderQuality = HeatMapRenderQuality.HighQuality;

		//Tooltip constants
		public static readonly bool DefaultTooltipAutoMouseClick = true;
		public static readonly bool DefaultTooltipAutoMouseMove = true;
		public static readonly bool DefaultTooltipHighlightData = true;
		public static readonly TooltipStyle DefaultTooltipFormat = TooltipStyle.DataValue;
		public static readonly Color DefaultTooltipBackColor = Color.Lavender;
		/// <summary>
		/// Highlight fill is PaleGreen with a LightGreen outline.
		/// </summary>
		public static readonly Color DefaultTooltipHighlightFillColor = Color.PaleGreen;
		public static readonly Color DefaultTooltipHighlightOutlineColor = Color.LightGreen;

		public static readonly string DefaultTooltipFormatData = "<DATA_VALUE>";
		/// <summary>
		/// The \n puts the label and the value on separate lines.
		/// </summary>
		public static readonly string DefaultTooltipFormatLabelPlusData = "<ITEM_LABEL>\n<DATA_VALUE>";
		/// <summary>
		/// The row tag is on the first line; the column tag and then the value, after a space, are
		/// on the second.
		/// </summary>
		public static readonly string DefaultTooltipFormatRowColumnPlusData = "For Row <DATA_ROW>\nFor Column <DATA_COLUMN> <DATA_VALUE>";
		
		//Piped Image constants
		public static readonly SupportedImageType DefaultPipedImageType = SupportedImageType.Png;
		public static readonly bool DefaultPipedImageNoCache = false;

		//3D Grid constants
		public static readonly Color DefaultGrid3DxyPlaneColor = Color.LightGreen;
		public static readonly Color DefaultGrid3DxzPlaneColor = Color.PaleGreen;
		public static readonly Color DefaultGrid3DyzPlaneColor = Color.White;
		/// <summary>
		/// Alpha 255 makes the three plane colors fully opaque.
		/// </summary>
		public static readonly byte DefaultGrid3DPlaneAlphaValue = 255;

		//Candle constants
		public static readonly Color DefaultCandlePositiveRangeColor = Color.Green;
		public static readonly Color DefaultCandleNegativeRangeColor = Color.Red;
		public static readonly Color DefaultCandleVolumeBarColor = Color.DarkGray;
		public static readonly Color DefaultCandleLineColor = Color.Black;
		public static readonly int DefaultCandleLineThickness = 1;
		public static readonly bool DefaultCandleShowVolume = false;
		public static readonly bool DefaultCandleOpenClose = true;
		public static readonly bool DefaultCandleHighLow = true;
		public static readonly int DefaultCandleSkipN = 0;
		/// <summary>
		/// Applied to the item label: dd is the two-digit day, MMM the abbreviated month name, and
		/// yy the two-digit year.
		/// </summary>
		public static readonly string DefaultCandleAxisLabelDateFormatItem = "<ITEM_LABEL:dd MMM yy>";

		//Moving Average constants
		public static readonly int DefaultMovingAverageNPointAvg = 5;
		public static readonly HingeColumnType DefaultMovingAverageHingeColumn = HingeColumnType.Close;
		public static readonly int DefaultMovingAverageLineThickness = 2;
		public static readonly Color DefaultMovingAverageColor = Color.Transparent;
		public static readonly LineStyle DefaultMovingAverageLineStyle = LineStyle.Auto;

		// Tags constants
		public static readonly char TagStart = '<';
		public static readonly char TagEnd   = '>';
		// This character will seperate the tag from its format-string. 
		public static readonly char FormatSeperater = ':';

		//View3D Constants
		public static readonly float DefaultView3DXrot = 0;
		public static readonly float DefaultView3DYrot = 0;
		public static readonly float DefaultView3DZrot = 0;
		public static readonly float DefaultView3DScale = 0;

        // Image FitStyle
        public static readonly ImageFitStyle DefaultBackImageFitStyle = ImageFitStyle.Tiled;

	}
}
