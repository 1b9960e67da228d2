/*
 * Adds legend primitives to a scene graph for the chart layer this legend is attached to, picking
 * a drawing routine by that layer's runtime type: scatter, bubble, flat heat map or 3D heat map.
 * FillSceneGraph first lets the base legend fill the scene, then stops if the chart, color model
 * or data is null, so every routine can use all three. Each routine reads the legend's inner
 * drawing rectangle, returns when it has no area, and adds Text, Symbol, bubble, Line or Box
 * primitives inside it. Colors come from the shared color model and sizes are measured in the
 * legend font.
 */
using System;
using System.Drawing;

using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// Legend layer that draws icon legends for scatter, bubble and heat map charts.
	/// </summary>
	public class IconLegendLayer : LegendLayer
	{
		public IconLegendLayer(IChartComponent component, ChartCore core) : base(component, core)
		{
		}

		/// <summary>
		/// The type tests run in order and each match returns, so a layer of any other type gets
		/// only what the base call added.
		/// </summary>
		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph (scene);
			if (chart == null || colorModel == null || data == null)
				return;
			if (chart is ScatterLayer)
			{
				FillSceneGraphScatter (scene);
				return;
			}

			if (chart is BubbleLayer)
			{
				FillSceneGraphBubble (scene);
				return;
			}

			if (chart is HeatMapLayer)
			{
				FillSceneGraphHeatMap (scene, false);
				return;
			}

			if (chart is Heatmap3DLayer)
				FillSceneGraphHeatMap (scene, true);
		}

		/// <summary>
		/// Lays out one row per series, in columns: each row holds the series character or symbol
		/// icon followed by its label. When a column is full, posX moves to the next column. When
		/// no further column fits, a small "more" label goes in the bottom-right corner and the
		/// remaining series are not drawn.
		/// </summary>
		protected void FillSceneGraphScatter(SceneGraph scene)
		{
			ScatterLayer scatterLayer = (ScatterLayer)chart;
			ScatterChartAppearance glAppearance = (ScatterChartAppearance)scatterLayer.GetAppearance();
			LegendAppearance leAppearance = (LegendAppearance)this.GetAppearance();
			SymbolIcon icon;
			SymbolIconSize iconSize = glAppearance.IconSize;

			//check if any series exists
			int count = scatterLayer.GetSeriesCount();
			// With no series nothing is drawn, and the icon size is not resolved.
			if (count <= 0) return;
			// NOTE - We know that each legend item will be printed on 1 line, org scatterLayer
			// NOTE - sort of randomly determed icon size per series based upon total number of
			// NOTE - series present in collection.  Future changes should focus on allowing user
			// NOTE - a means of specifying this symbol size.
			if (iconSize == SymbolIconSize.None)
			{
				// Only used when the appearance leaves the size as None: fewer than 5 series give
				// ExtraLarge, 5 to 9 give Large, and 10 or more give Medium.
				if (count < 5)
					iconSize = SymbolIconSize.ExtraLarge;
				else if (count < 10)
					iconSize = SymbolIconSize.Large;
				else
					iconSize = SymbolIconSize.Medium;
			}

			Rectangle innerDrawRect = GetInnerDrawRect();

			if (innerDrawRect.Width <= 0 || innerDrawRect.Height <= 0)
				return;

			int dotWay = (int)iconSize;

			// NOTE - Obtain sizing data for arena and labels to be used in attempt to compute the available
			// NOTE - "cells" where each series can be contained along with respective symbol/icon and label.
			SizeF labelSize = Platform.GetStringSizePixels("Test String", leAppearance.Font);
			SizeF charLabelSize = Platform.GetStringSizePixels("T", leAppearance.Font);
			int maxSize = (int)labelSize.Height;
			int averageWidth = Platform.GetStringArrayAverageSizePixels(scatterLayer.GetSeriesLabels(), leAppearance.Font, 80);
			// The icon cell width, and so the label's x offset, equals the text height.
			dotWay = maxSize;

			// NOTE - Position information
			int dotWayOff = dotWay;
			// Row pitch is 1.5 times the text height, e.g. a 14 pixel text height gives 14 + 7 =
			// 21 pixels per row.
			maxSize = maxSize + maxSize/2;
			// The gap between columns is three text heights.
			int advx = dotWay * 3; //level out bar to label a bit more when the deck is jacked

			// NOTE - Iteration variables
			int posX = 0, posY = 0, dir = 1;

			// NOTE - "More..." label info in case we override out of available space
			String moreLabel = SR.GetString("SR_27");

			// Row posY spans maxSize*posY to maxSize*posY + maxSize. With 21 pixel rows and a 100
			// pixel tall rectangle, rows 0 to 3 fit (the last ends at 84). Row 4 would end at 105,
			// so it starts a new column.
			for (int i = 0; i < count; i++)
			{
				// no space left, go to next section
				if ((maxSize * posY + maxSize) > innerDrawRect.Height)
				{
					// A column is the average label width plus the icon cell plus the gap, e.g. 60
					// + 14 + 42 = 116 pixels.
					posX += averageWidth + dotWay + advx;
					// A new column must hold at least one average label width. Otherwise the 7
					// point "more" label is right-aligned at the bottom, 5 pixels lower than its
					// measured height, and the return ends all drawing.
					if (posX + averageWidth > innerDrawRect.Width)
					{
						Font moreLabelFont = new Font(FontFamily.GenericSansSerif, 7f);
						SizeF moreLabelSize = Platform.GetStringSizePixels (moreLabel, moreLabelFont);
						Text moreLabelPrimitive = new Text (new Point (innerDrawRect.Right - (int)moreLabelSize.Width, innerDrawRect.Bottom - (int)moreLabelSize.Height + 5), moreLabel);
						moreLabelPrimitive.GetLabelStyle().Font = moreLabelFont;
						scene.Add (moreLabelPrimitive);
						return;
					}
					// The new column fills again from the top row.
					posY = 0;
				}

				// DrawString Symbol/Character
				if (glAppearance.Icon == SymbolIcon.Character)
				{
					// Each series gets its own character, drawn top-left in its cell with the
					// appearance's character font.
					char ch = scatterLayer.GetSeriesCharacter(i, glAppearance.Character);
					Text chPrimitive = new Text (new Point (innerDrawRect.X + posX, innerDrawRect.Y + maxSize*posY), ch.ToString());
					Font chFont = new Font (glAppearance.CharacterFont.FontFamily, glAppearance.CharacterFont.SizeInPoints, glAppearance.CharacterFont.Style);
					chPrimitive.GetLabelStyle().Font = chFont;
					// dir stays 1, so colors are taken from the color model by series index.
					Color chColor = colorModel.GetFillColor(i*dir,0,0);
					// NOTE - Assume White Paper so if icon is clear, draw as black, otherwise use color
					if (chColor == Color.Transparent)
						chPrimitive.GetLabelStyle().FontColor = Color.Black;
					else
						chPrimitive.GetLabelStyle().FontColor = chColor;
					chPrimitive.GetLabelStyle().VerticalAlign = StringAlignment.Near;
					chPrimitive.GetLabelStyle().HorizontalAlign = StringAlignment.Near;
					scene.Add (chPrimitive);
				}
				else
				{
					icon = scatterLayer.GetSeriesSymbolIcon (i);
					// Centers the symbol half a cell in from the column's left edge and half a
					// text height down from the row top.
					Symbol iconPrimitive = new Symbol (new Point (innerDrawRect.X + posX+dotWay/2, innerDrawRect.Y + maxSize*posY + dotWayOff/2), icon, iconSize);
					iconPrimitive.fillColor = colorModel.GetFillColor(i*dir,0,0);
					// NOTE - Assume White Paper so if icon is clear, use black
					if (iconPrimitive.fillColor == Color.Transparent)
						iconPrimitive.drawColor = Color.Black;
					else
						iconPrimitive.drawColor = MiscFunctions.DarkenColor(iconPrimitive.fillColor,0.2);
					scene.Add (iconPrimitive);
				}
				String labelTmp = scatterLayer.GetSeriesLabel(i).ToString();
				// The label box starts right of the icon cell and spans the rest of the
				// rectangle's height; near alignment keeps the text on its own row.
				Rectangle lblbox = new Rectangle (innerDrawRect.X + posX+dotWay, innerDrawRect.Y + maxSize*posY, innerDrawRect.Width - (int)charLabelSize.Width, innerDrawRect.Height);
				Text legendLblPrimitive = new Text (lblbox, labelTmp, new LabelStyle());
				legendLblPrimitive.labelStyle = new LabelStyle();
				legendLblPrimitive.labelStyle.Font = leAppearance.Font;
				legendLblPrimitive.labelStyle.FontColor = leAppearance.FontColor;
				legendLblPrimitive.labelStyle.HorizontalAlign = StringAlignment.Near;
				legendLblPrimitive.labelStyle.VerticalAlign = StringAlignment.Near;
				scene.Add (legendLblPrimitive);
				posY++;
			}
		}

		/// <summary>
		/// Draws a chain of bubbles, each 20% smaller than the one before, all in the color model's
		/// first fill and outline colors. It then adds the minimum and maximum of the bubble-size
		/// column as labels, joined by a thick arrowed line. Left and right legends stack the
		/// bubbles upward from the bottom; every other location runs them leftward from the right
		/// edge.
		/// </summary>
		protected void FillSceneGraphBubble(SceneGraph scene)
		{
			BubbleLayer bubbleLayer = (BubbleLayer)chart;
			BubbleChartAppearance bubbleAppearance = (BubbleChartAppearance)bubbleLayer.GetAppearance();
			LegendAppearance labelAppearance = (LegendAppearance)this.GetAppearance();
			Rectangle innerDrawRect = GetInnerDrawRect();
			if (innerDrawRect.Width <= 0 || innerDrawRect.Height <= 0)
				return;

			PrimitiveShape bubblePrimitive;
			LabelStyle labelStyle = new LabelStyle ();
			labelStyle.FontColor = labelAppearance.FontColor;
			labelStyle.Font = DefaultConstants.DefaultLabelFont;
			int x = bubbleAppearance.ColumnX;
			int y = bubbleAppearance.ColumnY;
			int z = bubbleAppearance.ColumnZ;
			IChartDataFilter user;
			// Demo data always uses columns 0, 1 and 2. Filtered data maps the configured columns
			// through the filter and falls back to 0, 1 and 2 if any of them maps to -1.
			if (this.GetData() is ChartDemoData)
			{
				x = 0;
				y = 1;
				z = 2;
			}
				// Check for filtered capability for data source
			else if (data is IChartDataFilter)
			{
				user = ((IChartDataFilter)data);
				x = user.GetFilteredColumnNumber (x);
				y = user.GetFilteredColumnNumber (y);
				z = user.GetFilteredColumnNumber (z);
				if (x == -1 || y == -1 || z == -1)
				{
					x = 0;
					y = 1;
					z = 2;
				}
			}
			// The range of the size column supplies the two end labels.
			double min = data.GetDataMinColumn (z);
			double max = data.GetDataMaxColumn (z);

			if (labelAppearance.Location == LegendLocation.Left || labelAppearance.Location == LegendLocation.Right)
			{
				// The first bubble size is 10% of the height, capped at half the width less both
				// buffers. For example, height 300, width 100 and buffer 5 give 30, under the cap
				// of 45.
				int currentHt = (int)(innerDrawRect.Height * 0.1);
				if (currentHt > (innerDrawRect.Width - boundsBuffer - boundsBuffer)/2)
					currentHt = (innerDrawRect.Width - boundsBuffer - boundsBuffer)/2;
				int currentWd = currentHt;
				double sizeReduction = 0.2;
				int savedBuffer = boundsBuffer;

				Point here = new Point (innerDrawRect.X+currentHt+boundsBuffer, innerDrawRect.Bottom-currentHt-boundsBuffer);
				Point labelStart = new Point (here.X, here.Y);
				// Each step moves up by the current size, shrinks it by a truncated 20% (30, 24,
				// 20, 16, ...), then moves up by the new size plus the buffer. The loop ends near
				// the top edge or when the size falls below 2.
				while (here.Y > (innerDrawRect.Y+currentHt+boundsBuffer))
				{
					bubblePrimitive = GetBubble (bubbleAppearance.BubbleShape, here, currentHt);
					bubblePrimitive.drawColor = colorModel.GetOutlineColor (0,0,0);
					bubblePrimitive.fillColor = colorModel.GetFillColor (0,0,0);
					scene.Add (bubblePrimitive);
					here.Y -= currentHt;
					// At sizes of 4 or less the truncated reduction is 0, so the size stops
					// shrinking and the loop ends at the top edge.
					currentHt -= (int)(currentHt*sizeReduction);
					here.Y -= currentHt;
					here.Y -= savedBuffer;
					if (currentHt < 2)
					break;
				}
				// Reverses the last step so topLabel sits just past the last bubble drawn.
				Point topLabel = new Point (here.X, here.Y+currentHt+currentHt+boundsBuffer);

				labelStyle.HorizontalAlign = StringAlignment.Center;
				labelStyle.VerticalAlign = StringAlignment.Center;

				// Shifts the labels right of the first bubble's width plus iconBuffer, then
				// centers them in the remaining width.
				topLabel.X += iconBuffer + currentWd;
				topLabel.X += ((innerDrawRect.Right-topLabel.X)/2);

				labelStart.X = topLabel.X;
				// The smallest bubble is at the top and gets the minimum; the bottom gets the
				// maximum.
				Text topLabelPrimitive = new Text (topLabel, min.ToString ("0.00"), labelStyle);
				Text bottomLabelPrimitive = new Text (labelStart, max.ToString ("0.00"), labelStyle);
				scene.Add (topLabelPrimitive);
				scene.Add (bottomLabelPrimitive);

				SizeF textSize = Platform.GetStringSizePixels ("Top Label", labelStyle.Font);
				LineStyle lineStyle = new LineStyle();
				lineStyle.EndStyle = LineCapStyle.ArrowAnchor;

				// Insets both ends by the sample text height so the arrow runs between the two
				// labels, with the arrowhead at the maximum end.
				topLabel.Y += (int)textSize.Height+2;
				labelStart.Y -= ((int)textSize.Height-2);

				Line legendLine = new Line (topLabel, labelStart, lineStyle);
				legendLine.drawThickness = 5;
				scene.Add (legendLine);
				return;
			}

			// The horizontal chain starts at half the height less the buffers and iconBuffer,
			// capped by the width, and keeps five buffers between bubbles.
			int currentHeight = (innerDrawRect.Height - boundsBuffer - boundsBuffer - iconBuffer)/2;
			if (currentHeight > (innerDrawRect.Width - boundsBuffer - boundsBuffer)/2)
				currentHeight = (innerDrawRect.Width - boundsBuffer - boundsBuffer)/2;
			int currentWidth = currentHeight;
			double sizeReductionRate = 0.2;
			int extraBuffer = boundsBuffer*5;

			Point heretotop = new Point (innerDrawRect.Right-currentHeight-boundsBuffer, innerDrawRect.Top+currentHeight+boundsBuffer);
			Point heretobottom = new Point (heretotop.X, heretotop.Y);
			while (heretotop.X > (innerDrawRect.X+currentHeight+boundsBuffer))
			{
				bubblePrimitive = GetBubble (bubbleAppearance.BubbleShape, heretotop, currentHeight);
				bubblePrimitive.drawColor = colorModel.GetOutlineColor (0,0,0);
				bubblePrimitive.fillColor = colorModel.GetFillColor (0,0,0);
				scene.Add (bubblePrimitive);
				heretotop.X -= currentHeight;
				currentHeight -= (int)(currentHeight*sizeReductionRate);
				heretotop.X -= currentHeight;
				heretotop.X -= extraBuffer;
				if (currentHeight < 2)
					break;
			}
			Point topLabelHoriz = new Point (heretotop.X+currentHeight+currentHeight+boundsBuffer+extraBuffer, heretotop.Y);

			labelStyle.HorizontalAlign = StringAlignment.Center;
			labelStyle.VerticalAlign = StringAlignment.Center;

			// The labels go below the first bubble, halfway between it and the rectangle's bottom.
			topLabelHoriz.Y += iconBuffer + currentWidth;
			topLabelHoriz.Y += ((innerDrawRect.Bottom-topLabelHoriz.Y)/2);

			heretobottom.Y = topLabelHoriz.Y;

			// NOTE - Compute size of text and go 2 pixels past it so arrow anchor doesn't run into text
			String stringTop = min.ToString ("0.00");
			String stringBottom = max.ToString ("0.00");
			Text topLabelPrimitiveHoriz = new Text (topLabelHoriz, stringTop, labelStyle);
			Text bottomLabelPrimitiveHoriz = new Text (heretobottom, stringBottom, labelStyle);
			scene.Add (topLabelPrimitiveHoriz);
			scene.Add (bottomLabelPrimitiveHoriz);

			LineStyle lineStyleHoriz = new LineStyle();
			lineStyleHoriz.EndStyle = LineCapStyle.ArrowAnchor;
			SizeF textSizeStringTop = Platform.GetStringSizePixels (stringTop, labelStyle.Font);
			// The line starts 2 pixels past the measured minimum label and ends the bottom label's
			// width less 2 pixels to the left.
			topLabelHoriz.X += (int)textSizeStringTop.Width+2;
			textSizeStringTop = Platform.GetStringSizePixels (stringBottom, labelStyle.Font);
			heretobottom.X -= ((int)textSizeStringTop.Width-2);

			Line legendLineHoriz = new Line (topLabelHoriz, heretobottom, lineStyleHoriz);
			legendLineHoriz.drawThickness = 5;
			scene.Add (legendLineHoriz);
		}

		/// <summary>
		/// Draws a box filled with a gradient from the minimum color to the maximum color, plus
		/// labels for the minimum, midpoint and maximum. is3D only selects which layer type chart
		/// is cast to.
		/// </summary>
		protected void FillSceneGraphHeatMap (SceneGraph scene, bool is3D)
		{
			Heatmap3DLayer heatmap3DLayer;
			if ( is3D )
			{
				heatmap3DLayer = (Heatmap3DLayer)chart;
				Resources.Appearance.HeatMapChartAppearance glAppearance = (Infragistics.UltraChart.Resources.Appearance.HeatMapChartAppearance)heatmap3DLayer.GetAppearance();
			}
			else
			{
				HeatMapLayer heatmapLayer = (HeatMapLayer)chart;
				Resources.Appearance.HeatMapChartAppearance glAppearance = (Infragistics.UltraChart.Resources.Appearance.HeatMapChartAppearance)heatmapLayer.GetAppearance();
			}
			LegendAppearance leAppearance = (LegendAppearance)this.GetAppearance();

			Rectangle innerDrawRect = GetInnerDrawRect();

			if (innerDrawRect.Width <= 0 || innerDrawRect.Height <= 0)
				return;

			Box boundingBox = null;
			Text primitiveTopLabel = null, primitiveMiddleLabel = null, primitiveBottomLabel = null;

			// NOTE - Since there is no clear correlation between rows/columns and thresholds determine color to data
			// NOTE - range as a means of "telling users" min/max go through the color model as if it's data itself
			// NOTE - while there is NO data of the sort actually being added between min and max...
			double vMin = data.GetDataMin();
			double vMax = data.GetDataMax();
			// The midpoint of the data range, e.g. min 10 and max 30 give 20.
			double vMiddle = (vMax + vMin) / 2;
			// The minimum color is looked up for cell (0,0) with value 0.0. The maximum color uses
			// the last row and column with vMax.
			Color colorMiddle, colorMin = colorModel.GetFillColor(0, 0, 0.0), colorMax = colorModel.GetFillColor(data.GetRowCount()-1, data.GetColumnCount()-1, vMax);

			LabelStyle labelStyle = new LabelStyle ();
			labelStyle.HorizontalAlign = StringAlignment.Center;
			labelStyle.VerticalAlign = StringAlignment.Center;
			labelStyle.Font = leAppearance.Font;
			labelStyle.FontColor = leAppearance.FontColor;
			// The text height of the minimum value sets the label thickness in both layouts.
			SizeF minMaxVertSize = Platform.GetStringSizePixels (vMin.ToString(), labelStyle.Font);

			// Left and right legends stack the labels at the top, middle and bottom. "#.00" drops
			// a leading zero, so 0.5 shows as ".50".
			if (leAppearance.Location == LegendLocation.Left || leAppearance.Location == LegendLocation.Right)
			{
				boundingBox = new Box(innerDrawRect);
				boundingBox.fillColor = colorMin;
				boundingBox.gradientFillColor = colorMax;

				Rectangle topBox = new Rectangle (innerDrawRect.Left, innerDrawRect.Top + boundsBuffer, innerDrawRect.Width, (int)minMaxVertSize.Height);
				primitiveTopLabel = new Text (topBox, vMin.ToString("#.00"), labelStyle);
				topBox = new Rectangle (innerDrawRect.Left, innerDrawRect.Top - boundsBuffer + innerDrawRect.Height/2, innerDrawRect.Width, (int)minMaxVertSize.Height);
				primitiveMiddleLabel = new Text (topBox, vMiddle.ToString("#.00"), labelStyle);
				topBox = new Rectangle (innerDrawRect.Left, innerDrawRect.Bottom - boundsBuffer - (int)minMaxVertSize.Height, innerDrawRect.Width, (int)minMaxVertSize.Height);
				primitiveBottomLabel = new Text (topBox, vMax.ToString("#.00"), labelStyle);
			}
			else
			{
				boundingBox = new Box(innerDrawRect);
				boundingBox.fillColor = colorMin;
				boundingBox.gradientFillColor = colorMax;

				// Other locations rotate the labels downward into left, middle and right columns.
				// "#0.0#" keeps one or two decimals: 2.5 shows as "2.5" and 2.456 as "2.46".
				labelStyle.Orientation = TextOrientation.Downward;

				Rectangle topBox = new Rectangle (innerDrawRect.Left, innerDrawRect.Top, (int)minMaxVertSize.Height, innerDrawRect.Height);
				primitiveTopLabel = new Text (topBox, vMin.ToString("#0.0#"), labelStyle);
				topBox = new Rectangle (innerDrawRect.Left + innerDrawRect.Width/2 - boundsBuffer, innerDrawRect.Top, (int)minMaxVertSize.Height, innerDrawRect.Height);
				primitiveMiddleLabel = new Text (topBox, vMiddle.ToString("#0.0#"), labelStyle);
				topBox = new Rectangle (innerDrawRect.Right - (int)minMaxVertSize.Height - boundsBuffer, innerDrawRect.Top, (int)minMaxVertSize.Height, innerDrawRect.Height);
				primitiveBottomLabel = new Text (topBox, vMax.ToString("#0.0#"), labelStyle);
			}
			// The box is added before the three labels, so they follow it in the scene.
			scene.Add (boundingBox);
			scene.Add (primitiveTopLabel);
			scene.Add (primitiveMiddleLabel);
			scene.Add (primitiveBottomLabel);
		}
	}
}
