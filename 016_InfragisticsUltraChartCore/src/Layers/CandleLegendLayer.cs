/*
 * Lays out the Candle chart legend as five fixed entries, each an icon built from the candle
 * appearance colors plus a resource label, stacked top to bottom in columns inside the legend's
 * padded area. FillSceneGraph lets LegendLayer add the background and border first, then sizes
 * icons and row pitch from the legend font. For each entry index it asks GetLabel for text and
 * DrawLegendIcons for the shape, which reads GetFillColor and GetOutlineColor by the same index.
 * When entries stop fitting, a small overflow label is added and layout ends.
 */
namespace Infragistics.UltraChart.Core.Layers
{
	using System;
	using System.Drawing;

	using Infragistics.UltraChart.Core.ColorModel;
	using Infragistics.UltraChart.Core.Primitives;
	using Infragistics.UltraChart.Core.Util;
	using Infragistics.UltraChart.Resources;
	using Infragistics.UltraChart.Resources.Appearance;
	using Infragistics.UltraChart.Shared.Styles;

	/// <summary>
	/// CandleLegendLayer draws the legend entries of a Candle chart.
	/// </summary>
	public class CandleLegendLayer : LegendLayer
	{
		public CandleLegendLayer(IChartComponent component, ChartCore core) : base(component, core){ }


		/// <summary>
		/// Fills the scene graph with the icons and labels of the legend.
		/// </summary>
		/// <param name="scene">Scene to fill</param>
		public override void FillSceneGraph( SceneGraph scene )
		{
			base.FillSceneGraph(scene);
			LegendAppearance ca = (LegendAppearance) GetAppearance( );
			Rectangle outerDrawRect = GetOuterDrawRect();
			Rectangle innerDrawRect = new Rectangle(outerDrawRect.X + boundsBuffer, 
				outerDrawRect.Y + boundsBuffer, 
				outerDrawRect.Width - boundsBuffer * 2, 
				outerDrawRect.Height - boundsBuffer * 2);
			// Margins plus the 5-pixel buffer can leave no positive area, and then only the
			// background from the base call is drawn.
			if ( innerDrawRect.Width <= 0 || innerDrawRect.Height <= 0 ) return;

			int legendCount = GetTotalLegendsCount();

			SizeF sampleSize = Platform.GetStringSizePixels("Test String", ca.Font);
			SizeF charSize = Platform.GetStringSizePixels("T", ca.Font);
			int textHeight = (int)sampleSize.Height;

			string[] labels = new string[legendCount];
			for (int i = 0; i < legendCount; i++)
			{
				labels[i] = GetLabel(i);
			}
			int averageWidth = Platform.GetStringArrayAverageSizePixels(labels, ca.Font, 80);

			// Icons are square and one text line high; the gap between columns is two icon widths.
			int iconWidth = textHeight;
			int iconHeight = iconWidth;
			int columnGap = iconWidth * 2;
			int rowOffsetX = 0;
			int rowNumber = 0;
			// Row pitch becomes 1.5 text heights, set after the icon size so icons keep the plain
			// height: a 14-pixel text height gives 14-pixel icons and a 21-pixel pitch.
			textHeight += textHeight / 2;
			string moreText = SR.GetString("SR_27");

			for (int legendNo = 0; legendNo < legendCount; legendNo++)
			{
				// start a new column when the current one is full
				if (textHeight * rowNumber + textHeight > innerDrawRect.Height)
				{
					// With a pitch of 21 and an inner height of 50, rows 0 and 1 fit (bottoms 21
					// and 42) but row 2 (bottom 63) does not, so layout shifts right by one
					// average label width plus icon and gap.
					rowOffsetX += averageWidth + iconWidth + columnGap;
					// If the new column cannot hold an average label, the overflow text is
					// anchored at the inner bottom-right, 5 pixels below its measured fit, and the
					// rest of the entries are skipped.
					if (rowOffsetX + averageWidth > innerDrawRect.Width)
					{
						Font moreFont = new Font(FontFamily.GenericSansSerif, 7f);
						SizeF moreSize = Platform.GetStringSizePixels(moreText, moreFont);
						Text moreLabel = new Text(new Point(innerDrawRect.Right - (int)moreSize.Width, innerDrawRect.Bottom - (int)moreSize.Height + 5), moreText);
						moreLabel.GetLabelStyle().Font = moreFont;
						scene.Add(moreLabel);
						return;
					}
					rowNumber = 0;
				}

				PrimitiveShape icon = DrawLegendIcons(innerDrawRect.X, rowOffsetX, innerDrawRect.Y, textHeight, rowNumber, iconWidth, iconHeight, legendNo);
				scene.Add(icon);

				Rectangle textRect = new Rectangle(innerDrawRect.X + rowOffsetX + iconWidth, 
					innerDrawRect.Y + textHeight * rowNumber, 
					innerDrawRect.Width - (int)charSize.Width, 
					innerDrawRect.Height);
				Text label = new Text(textRect, GetLabel(legendNo), new LabelStyle());
				label.labelStyle = new LabelStyle();
				label.labelStyle.Font = ca.Font;
				label.labelStyle.FontColor = ca.FontColor;
				label.labelStyle.HorizontalAlign = StringAlignment.Near;
				label.labelStyle.VerticalAlign = StringAlignment.Near;
				scene.Add(label);
				rowNumber++;
			}
		}


		/// <summary>
		/// Indices 0 to 3 map to resource strings; index 4 and any other value give an empty label,
		/// so the fifth entry shows only its icon.
		/// </summary>
		private string GetLabel(int i)
		{
			string label = "";
			switch (i)
			{
				case 0:
					label = SR.GetString("SR_21");
					break;
				case 1:
					label = SR.GetString("SR_22");
					break;
				case 2:
					label = SR.GetString("SR_23");
					break;
				case 3:
					label = SR.GetString("SR_20");
					break;
			}
			return label;
		}


		/// <summary>
		/// Follows the icon order: 0 negative range, 1 positive range, 2 wick, 3 and 4 volume; any
		/// other index yields Color.Empty.
		/// </summary>
		private Color GetFillColor(int i)
		{
			CandleChartAppearance ca = (CandleChartAppearance) component.GetChartAppearance( ChartAppearanceTypes.CandleChart );
			Color color = Color.Empty;
			switch (i)
			{
				case 0:
					color = ca.NegativeRangeColor;
					break;
				case 1:
					color = ca.PositiveRangeColor;
					break;
				case 2:
					color = ca.WickColor;
					break;
				case 3:
					color = ca.VolumeColor;
					break;
				case 4:
					color = ca.VolumeColor;
					break;
			}
			return color;
		}


		private Color GetOutlineColor(int i)
		{
			// The legend index is passed as the column argument, with row and value zero.
			return colorModel.GetOutlineColor(0, i, 0);
		}


		private bool GetColorByRow()
		{
			return ((SimpleColorModel) colorModel).GetColorByRow();
		}


		private int GetTotalLegendsCount()
		{
			// A fixed count of five keeps every index sent to the helpers within 0 to 4.
			return 5;
		}


		private PrimitiveShape DrawLegendIcons(int drawRectX, int rowOffsetX, int drawRectY, int textHeight, int rowNumber, int innerWidth, int innerHeight, int legendNo)
		{
			PrimitiveShape shape = null;
			// Entries 0 and 1 are half-width boxes, the same proportion CandleLayer uses for
			// candle bodies relative to item width.
			if (legendNo == 0 || legendNo == 1)
			{
				// candle boxes
				Box b = new Box(new Point(drawRectX + rowOffsetX, drawRectY + textHeight * rowNumber), innerWidth / 2, innerHeight);
				b.drawColor = GetOutlineColor(legendNo);
				b.fillColor = GetFillColor(legendNo);
				shape = b;
			}
			else if (legendNo == 2)
			{
				// wick line
				CandleChartAppearance ca = (CandleChartAppearance) component.GetChartAppearance( ChartAppearanceTypes.CandleChart );
				// The wick sample spans the full icon width at the vertical middle of the row
				// pitch.
				Line l = new Line(new Point(drawRectX + rowOffsetX, drawRectY + textHeight * rowNumber + textHeight / 2), 
					new Point(drawRectX + rowOffsetX + innerWidth, drawRectY + textHeight * rowNumber + textHeight / 2));
				l.drawColor = ca.WickColor;
				l.drawThickness = ca.WickThickness;
				shape = l;
			}
			else if (legendNo == 3)
			{
				// volume box
				Box b = new Box(new Point(drawRectX + rowOffsetX, drawRectY + textHeight * rowNumber), innerWidth, innerHeight);
				b.drawColor = GetOutlineColor(legendNo);
				b.fillColor = GetFillColor(legendNo);
				shape = b;
			}
			else if (legendNo == 4)
			{
				// Entry 4 is a zero-width box placed at the inner left edge, without the column
				// offset.
				Box b = new Box(new Point(drawRectX, drawRectY + textHeight * rowNumber), 0, innerHeight);
				b.drawColor = GetOutlineColor(legendNo);
				b.fillColor = GetFillColor(legendNo);
				shape = b;
			}
			return shape;
		}
	}
}
