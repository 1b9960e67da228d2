using System;
using System.Drawing;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Shared.Events;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Resources.Appearance;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// Displays data points dynamically relative to each new query.
	/// </summary>
	public class AdornmentLayer : Layer
	{
		public AdornmentLayer(IChartComponent component, ChartCore core) : base(component, core) { }
		// point info for the LAST mouse event
		public Point mousePoint			= new Point();

		//buffer for tooltip size
		private int buffer = 6;

		// overlays
		private SceneGraph adornmentSceneGraph = new SceneGraph();

		// scene receiving the tooltip during a fill, null for the overlay scene
		private SceneGraph tooltipSceneGraph;
	
		// highlighted primitive
		public Primitive highlightPrimitive;

		// grab tooltip text
		public string tooltiptext;

		public SceneGraph GetAdornmentSceneGraph()
		{
			return adornmentSceneGraph;
		}

		public override ChartAppearance GetAppearance()
		{
			return component.GetChartAppearance(ChartAppearanceTypes.Tooltip);
		}
			
		
		/// <summary>
		/// Fill graphics path
		/// </summary>
		/// <param name="scene"></param>
		public override void FillSceneGraph(SceneGraph scene)
		{
			// tell the core to fill
			base.FillSceneGraph(scene);

			// The tooltip appearance is cast without a check; any other appearance type throws
			// here.
			WinTooltipAppearance winTooltipApp = (WinTooltipAppearance)GetAppearance();

			// create scene
			SceneGraph thisSceneGraph = adornmentSceneGraph;

			// If overriden, use the scene passed in
			if (scene != null)
				thisSceneGraph = scene;

			// clean out overlay objects
			thisSceneGraph.Clear();

			// build graphics context
			GraphicsContext gc = new GraphicsContext();
			// Overlay drawing is clipped to the layer's outer bounds.
			gc.SetClipBounds(outerBounds);
			thisSceneGraph.Add (gc);

			// can be null in somce situations
			if (highlightPrimitive!=null) 
			{
				// highlight the current primitive
				if (winTooltipApp.HighlightDataPoint)
					highlightPrimitive.Highlight(thisSceneGraph, winTooltipApp.HighlightOutlineColor, winTooltipApp.HighlightFillColor);
			
				// check paint style for tool tip drawing
				if (winTooltipApp.Display!=TooltipDisplay.Never && winTooltipApp.FormatString!=null && winTooltipApp.FormatString.Length>0)
				{
					tooltipSceneGraph = thisSceneGraph;
					try { DrawTooltip(winTooltipApp); }
					finally { tooltipSceneGraph = null; }
				}
			}	
		}

		public void Clear()
		{
			highlightPrimitive = null;
			// Drops the highlight so the next fill draws no highlight or tooltip.
			adornmentSceneGraph.Clear();
		}

		/// <summary>
		/// Handles Mouse Click
		/// </summary>
		/// <param name="x"></param>
		/// <param name="y"></param>
		/// <returns></returns>
		public bool OnMouseClick(int x, int y)
		{
			WinTooltipAppearance winTooltipApp = (WinTooltipAppearance)GetAppearance();

			// if it's on mouse click, highlight
			if (winTooltipApp.Display==TooltipDisplay.DataPointSelection)
				return CheckForPrimitiveAtPoint(x, y);
			// else highlight every time
			else if (winTooltipApp.Display==TooltipDisplay.OnMouseHover)
			{
				// reset the primitive attribute
				highlightPrimitive = null;
				
				// check primiitve
				return CheckForPrimitiveAtPoint(x, y);
			}
				// or, it's on an event click
			else if (winTooltipApp.Display==TooltipDisplay.Never)
			{
				// In Never mode nothing is highlighted; the result only reports whether a chart
				// primitive lies under the point.
				Primitive p = this.Core.GetChartPrimitiveFromPoint(new Point (x, y));
				if (p!=null)			
					// check if the primitive is associated with data points
					return true;
			}

			return false;
		}
		
		/// <summary>
		/// Handles Mouse Move
		/// </summary>
		/// <param name="x"></param>
		/// <param name="y"></param>
		/// <returns></returns>
		public bool OnMouseMove(int x, int y)
		{
			// update settings
			WinTooltipAppearance winTooltipApp = (WinTooltipAppearance)GetAppearance();

			// check paint style
			return (winTooltipApp.Display==TooltipDisplay.OnMouseHover && CheckForPrimitiveAtPoint(x, y));
		}
		
		private string DrawBubbleSpecificToolTips(string toolTipFormatString)
		{
			// parse out the primitive values
			object[] values = (object[]) this.highlightPrimitive.Value;

			// populate environment
			ChartCore.Environment[DefaultConstants.ENV_DATA_VALUE_X] = values[0];
			// The radius is written before Y so both sit in the environment; DATA_VALUE is also
			// set to the radius (index 2), so a plain value keyword shows bubble size.
			ChartCore.Environment[DefaultConstants.ENV_DATA_VALUE_RADIUS] = values[2];
			ChartCore.Environment[DefaultConstants.ENV_DATA_VALUE_Y] = values[1];
			ChartCore.Environment[DefaultConstants.ENV_DATA_VALUE] = values[2];

			
			return toolTipFormatString;		

		}
		
		
		/// <summary>
		/// Draws Tooltip
		/// </summary>
		/// <param name="tooltipApp"></param>
		protected void DrawTooltip(WinTooltipAppearance tooltipApp)
		{
			// Retrieve data from primitive
			ChartDataEventArgs args = this.Core.GetChartInfoFromPrimitive(highlightPrimitive);

			// update environment
			if (args!=null)
			{

				// label for the item (column label by default)
				ChartCore.Environment[DefaultConstants.EnvItemLabel] = args.RowLabel!=null ? args.RowLabel : (object)"";			

				// data nandle
				ChartCore.Environment[DefaultConstants.EnvDataValue] = args.DataValue;
				ChartCore.Environment[DefaultConstants.EnvDataRow] = args.DataRow;
				ChartCore.Environment[DefaultConstants.EnvDataColumn] = args.DataColumn;
				
				// deal with pie themes
				if (Core.GetChartLayer() is PieLayer)
					ChartCore.Environment[DefaultConstants.EnvPercentValue] = ((Wedge)highlightPrimitive).Percent;
				else if (Core.GetChartLayer() is Pie3DLayer)
					ChartCore.Environment[DefaultConstants.EnvPercentValue] = ((Wedge3D)highlightPrimitive).Percent;

				// Overwritten below in both swap branches; the swap setting decides the final item
				// and series labels.
				ChartCore.Environment[DefaultConstants.EnvSeriesLabel] = args.RowLabel;
				
				DataAppearance chartApp = (DataAppearance)component.GetChartAppearance(ChartAppearanceTypes.Data);

				if(chartApp.SwapRowsAndColumns)
				{
					ChartCore.Environment[DefaultConstants.EnvItemLabel] = args.RowLabel;
					ChartCore.Environment[DefaultConstants.EnvSeriesLabel] = args.ColumnLabel;

				}
				else
				{
					//label for the item (column label by default)
					ChartCore.Environment[DefaultConstants.EnvItemLabel] = args.ColumnLabel;

					ChartCore.Environment[DefaultConstants.EnvSeriesLabel] = args.RowLabel;
				}


				// inform label position
				ChartCore.Environment["LABEL_RENDER_LOCATION"] = LabelRenderLocation.ToolTip;

				// scatter charts deal differently with data values
				string toolTipFormatString = tooltipApp.FormatString;
				// Only the first DATA_VALUE tag is rewritten; a format string without a closing
				// bracket after it makes IndexOf return -1 and Substring fail.
				if ((Core.GetChartLayer() is ScatterLayer) && (toolTipFormatString.IndexOf( "<DATA_VALUE")!=-1))
				{
					ScatterChartAppearance scatterApp = (ScatterChartAppearance)component.GetChartAppearance(ChartAppearanceTypes.ScatterChart);
					data = Core.GetChartLayer().GetData();

					// The Y column is mapped through the data filter so the row index from the
					// event args reads the matching filtered cell.
					int col = ((IChartDataFilter)data).GetFilteredColumnNumber (scatterApp.ColumnY);

					int opener = toolTipFormatString.IndexOf ("<DATA_VALUE");
					int closer = toolTipFormatString.IndexOf (">",opener);
					// The substring runs from the opening tag to its first closing bracket, so a
					// format suffix inside the tag is kept and copied into the DATA_VALUE2 tag.
					string orig = toolTipFormatString.Substring(opener, closer-opener+1);
					string repl = orig;
					repl = repl.Replace ("<DATA_VALUE", "<DATA_VALUE2");	
					// Example: "<DATA_VALUE:0.0>" becomes "x=<DATA_VALUE:0.0>,
					// y=<DATA_VALUE2:0.0>".
					toolTipFormatString = toolTipFormatString.Replace (orig, "x=" + orig + ", y="+repl);

					// two data values for scatter charts
					ChartCore.Environment[DefaultConstants.EnvDataValue2] = data.GetValue(args.DataRow, col);
				}

				
				//	Offer custom tooltip
				if (Core.ChartType==ChartType.Bubble)
					toolTipFormatString = DrawBubbleSpecificToolTips(toolTipFormatString);

				// evaluate the string
				string toolTipString = LabelFormatter.ReplaceKeywords (toolTipFormatString);

				
				SizeF sizeInfo = Platform.GetStringSizePixels (toolTipString, tooltipApp.Font);
				// The buffer pads both dimensions so the text does not touch the border.
				int width = (int)sizeInfo.Width+buffer;
				int height = (int)sizeInfo.Height+buffer;

				// change desirable position for tooltip
				int left = mousePoint.X;
				// The box sits above the cursor; its left edge starts at the cursor.
				int top = mousePoint.Y-height;

				// check if there's a collision against the window
				// move left
				if (left+width > outerBounds.Right)
					left-= (left+width+1-outerBounds.Right);

				// move up (?)
				if (top < outerBounds.Top)
					top = outerBounds.Top;
				
				// draw a text box
				Rectangle rect = new Rectangle (left, top, width, height);

				// create drawing style
				LineStyle ls = new LineStyle ();
				ls.DrawStyle = tooltipApp.BorderStyle;
				Box bgBox = new Box (rect, ls);
				// allow the user to set no tooltip border
				if(tooltipApp.BorderThickness == 0)
				{
					// With zero border thickness the outline takes the back colour, so no distinct
					// border shows.
					bgBox.drawColor = System.Drawing.Color.FromArgb((int)tooltipApp.AlphaLevel, tooltipApp.BackColor);
				}
				else
				{
					bgBox.drawColor = System.Drawing.Color.FromArgb((int)tooltipApp.AlphaLevel, tooltipApp.BorderColor);
				}
				bgBox.fillColor = tooltipApp.BackColor;
				bgBox.drawThickness = tooltipApp.BorderThickness;

				// add to scene
				SceneGraph targetSceneGraph = tooltipSceneGraph != null ? tooltipSceneGraph : adornmentSceneGraph;
				targetSceneGraph.Add (bgBox);

				// create text format
				LabelStyle labelStyle = new LabelStyle();
				labelStyle.Font = tooltipApp.Font;
				labelStyle.FontColor = tooltipApp.FontColor;
				labelStyle.VerticalAlign = System.Drawing.StringAlignment.Center;
				labelStyle.HorizontalAlign = System.Drawing.StringAlignment.Center;

				Text tooltipText = new Text (rect, toolTipString, labelStyle);

				// add to scene
				targetSceneGraph.Add (tooltipText);

				// save this
				tooltiptext = toolTipString;
			}
		}

		protected bool CheckForPrimitiveAtPoint(int x, int y)
		{	
			// perform query on primitives
			Point mouse = new Point (x, y);
			Primitive primitive = this.Core.GetChartPrimitiveFromPoint(mouse);
			
			// Returns true only when the hit primitive changed, including a change to or from
			// null, so callers repaint only on a change; the mouse point is stored only then.
			if (!Object.ReferenceEquals(primitive, highlightPrimitive))
			{
				highlightPrimitive = primitive;
				mousePoint = mouse;
				return true;
			}

			// inform caller if the pixel is intersected
			return false;
		}
		
		public bool IsPrimitiveHighlighted()
		{
			return !(highlightPrimitive==null);
		}
	}
}
