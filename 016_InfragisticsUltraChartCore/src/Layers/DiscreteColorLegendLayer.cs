#region Using directives

using System;
using System.Drawing;
using System.Collections;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Core.Util;

#endregion

namespace Infragistics.UltraChart.Core.Layers
{
    /// <summary>
    /// Draws a legend where the color enumeration is discrete colors.
    /// </summary>
    /// <remarks>
    /// 	<para>The color enumeration is continuous for charts like the point and area charts where the color variations would be displayed in a smooth fashion.
    /// For example, the colors of an area chart are following one after another by the color model. If the colors are white to another one, the series' colors will use the following colors in the context of color sequence: white -> yellow -> orange -> pink -> blue, and the on.
    /// However, A bar chart is discrete color enumeration. It enumerates colors in a discrete fashion. For example, the colors are red -> white -> blue -> another one. The series at position 2 will use white, and the next series at position 3 will use blue color, not the others in between.</para>
    /// </remarks>
    public class DiscreteColorLegendLayer : LegendLayer
    {
        private ArrayList rowsToShow = null;
        private int othersRow = -1;

        /// <summary>
        /// Constructs an instance of <see cref="DiscreteColorLegendLayer"/> class.
        /// </summary>
        /// <param name="component"></param>
        /// <param name="core"></param>
        public DiscreteColorLegendLayer(IChartComponent component, ChartCore core)
            : base(component, core)
        {

        }

        /// <summary>
        /// Lays out the pie legend: one square and label per slice whose share meets
        /// OthersCategoryPercent, plus a final "others" entry when PieHelper reports any grouped
        /// slices. Entries fill a column top to bottom, then wrap into the next column.
        /// </summary>
        private void FillSceneGraphPie(SceneGraph scene)
        {
            //Figure out how many squares we will need
            bool usingOthersCat = PieHelper(scene);

            //PieHelper will modify rowsToShow, so let's store off our values
            int[] rows = new int[rowsToShow.Count];
            // rows holds the indices of the slices kept as separate entries, in data order;
            // rows[i] maps legend position i back to the data row used for its color and label.
            rowsToShow.CopyTo(rows);

            LegendAppearance appearance = (LegendAppearance)GetAppearance();
            Rectangle rect = GetOuterDrawRect();

            //apply a buffer zone to the bounds
            Rectangle bounds = new Rectangle(rect.X + boundsBuffer, rect.Y + boundsBuffer, rect.Width - boundsBuffer * 2, rect.Height - boundsBuffer * 2);

            // A legend area smaller than twice boundsBuffer leaves nothing to draw into, so
            // nothing is added.
            if (bounds.Width <= 0 || bounds.Height <= 0) 
                return;

            //Adjust for legend
            int textPadding = 10;
            int remainingPadding = 100 - textPadding;

            bool byRow = GetColorByRow();
            int count = byRow ? data.GetRowCount() : data.GetColumnCount();

            if (usingOthersCat)
            {
                // With grouping, the entry count becomes the kept slices plus one "others" entry.
                // For example, with 6 rows of which 2 fall under the threshold, rows has 4 items
                // and count is 5.
                count = rows.Length + 1;
            }

            int sectionW = textPadding * bounds.Width / 100;
            int sectionW2 = remainingPadding * bounds.Width / 100;
            // count is never zero when this is reached with grouping, but without grouping an
            // empty data set makes this an integer division by zero.
            int sectionH = bounds.Height / count;

            /************************ Rework Legend itenms and layout legend based on number of items ***************************/

            SizeF textSizeFull = Platform.GetStringSizePixels("Test String", appearance.Font);
            SizeF textSizeChar = Platform.GetStringSizePixels("T", appearance.Font);
            int textSize = (int)textSizeFull.Height;

            // now we know how many entries there are, so we can simply put them in as we go
            string[] labels = new string[count];
            for (int i = 0; i < count; ++i)
            {
                // These labels only feed the average width below, and they use positions
                // 0..count-1 rather than rows[i]. With grouping, the width is therefore measured
                // on the first count rows, not on the rows actually shown.
                labels[i] = GetLabel(i, appearance.FormatString);
            }

            //Set the max text width to 80% of sth
            int avgWidth = Platform.GetStringArrayAverageSizePixels(labels, appearance.Font, 80);

            // The square is as tall as one line of text, and the gap between columns is three
            // squares wide.
            int sqSize = textSize;
            sectionW = sqSize;
            int actualSW = sectionW;
            int labelSpacing = sectionW * 3;
            int currY = 0;
            int currX = 0;

            //Add some spacing to sectionH
            textSize = textSize + textSize / 2;

            // Text shown in the bottom-right corner when the entries run out of room.
            string moreText = SR.GetString("SR_27");
            for (int i = 0; i < count; ++i)
            {
                //FIrst, see if there's room along X before we move on to Y
                if (textSize * currY + textSize > bounds.Height)
                {
                    //Max out X if we have gone past the end
                    if (i != 0)
                        currX = currX + avgWidth + sqSize + labelSpacing;

                    // wrap the text and depend on clipping because we can't render beyond the available space
                    if (currX + avgWidth > bounds.Width)
                    {
                        // When the next column would begin past bounds.Right, the rest of the
                        // entries are dropped and this smaller note is drawn instead. The method
                        // returns here, so no further entries are added.
                        Font smallerFont = new Font(System.Drawing.FontFamily.GenericSansSerif, 7);
                        SizeF size = Platform.GetStringSizePixels(moreText,smallerFont);
                        Text text = new Text(new Point(bounds.Right - (int)size.Width, bounds.Bottom - (int)size.Height + 5), moreText);
                        text.GetLabelStyle().Font = smallerFont;
                        scene.Add( text );
                        return;
                    }


                    //Reset Y
                    currY = 0;
                }

                // The constructor is given sqSize and then actualSW, and both equal the text
                // height, so the square comes out square whichever argument is the width.
                Box box = new Box(new Point(bounds.X + currX, bounds.Y + textSize * currY), sqSize,actualSW);

                if (usingOthersCat) 
                {
                    // The last position is the synthetic "others" entry. Its colors come from
                    // othersRow, which is the last row that was folded into the group.
                    if( i == count - 1 )
                    {
                        //We're at the end, so we need the special color
                        box.drawColor = GetOutlineColor(othersRow);
                        box.fillColor = GetFillColor(othersRow);
                    }
                    else
                    {
                        box.drawColor = GetOutlineColor(rows[i]);
                        box.fillColor = GetFillColor(rows[i]);
                    }
                }
                else
                {
                    box.drawColor = GetOutlineColor(i);
                    box.fillColor = GetFillColor(i);
                }

                scene.Add(box);

                Text legend = null;

                // Three kinds of label: every row when there is no grouping, the "others" resource
                // text for the last entry, and the mapped data row for each kept slice.
                if(!usingOthersCat)
                {
                    Rectangle rect2 = new Rectangle(bounds.X + currX + sqSize, bounds.Y + textSize * currY, bounds.Width - (int)textSizeChar.Width, bounds.Height);
                    legend = 
                        new Text(rect2, GetLabel(i, appearance.FormatString), new LabelStyle());
                }
                else if (usingOthersCat && i == count - 1)
                {
                    //Generate the others cat from the resources
                    Rectangle rect2 = new Rectangle(bounds.X + currX + sqSize, bounds.Y + textSize * currY, bounds.Width - (int)textSizeChar.Width, bounds.Height);
                    legend = 
                        new Text(rect2, SR.GetString("SR_19"), new LabelStyle());
                }
                else
                {
                    Rectangle rect2 = new Rectangle(bounds.X + currX + sqSize, bounds.Y + textSize * currY, bounds.Width - (int)textSizeChar.Width, bounds.Height);
                    legend = 
                        new Text(rect2, GetLabel(rows[i], appearance.FormatString), new LabelStyle());
                }

                // The style passed to the constructor is replaced here, so only the font, color
                // and alignment set below take effect. No clipping is set, unlike the non-pie
                // path.
                legend.labelStyle = new LabelStyle();
                legend.labelStyle.Font = appearance.Font;
                legend.labelStyle.FontColor = appearance.FontColor;
                legend.labelStyle.HorizontalAlign = StringAlignment.Near;
                legend.labelStyle.VerticalAlign = StringAlignment.Near;
                scene.Add( legend );

                currY += 1;
            }
        }

        /// <summary>
        /// Decides which slices get their own legend entry. A slice whose absolute value is below
        /// OthersCategoryPercent of the sum of absolute values goes into the "others" group. The
        /// method fills rowsToShow and othersRow, and returns true only when something was grouped
        /// and the threshold is positive.
        /// </summary>
        private bool PieHelper(SceneGraph scene)
        {
            rowsToShow = new ArrayList();

            //Get our Appearance first
            PieChartAppearance appear = null;
            // Any chart that is not a PieLayer is cast as a Pie3DLayer. The caller only reaches
            // this for those two types.
            if (chart is PieLayer)
            {
                PieLayer layer = (PieLayer) chart;
                appear = (PieChartAppearance) layer.GetAppearance();
            }
            else
            {
                Pie3DLayer layer = (Pie3DLayer) chart;
                appear = (PieChartAppearance) layer.GetAppearance();
            }

            //	Add all the "others" rows together into one value
            double others = 0;
            int columnOfInterest = appear.ColumnIndex;
            int columns = data.GetColumnCount();
            IChartDataFilter filter = null;

            if (data is IChartDataFilter)
            {
                filter = (IChartDataFilter)data;
                columns = filter.GetRawData().GetColumnCount();

                // With a filter, the appearance column index is translated into the filtered
                // column's position. When no filtered column matches, the code falls back to
                // column 0 and also writes 0 back into the appearance.
                columnOfInterest = filter.GetFilteredColumnNumber(appear.ColumnIndex);
                //the getter will return -1 when there's no matching filter for the column,
                //so let's default to something for this scenario to be safe.
                if (columnOfInterest == -1)
                {
                    columnOfInterest = 0;
                    appear.SetDataColumnIndex(columnOfInterest);
                }
            }
            else if (data is ChartDemoData)
            {
                columnOfInterest = DefaultConstants.DefaultPieChartDataColIndex;
            }
            
            int rows = data.GetRowCount();

            double sum = 0;
            for (int i = 0; i < rows; i++)
                sum += Math.Abs((Double) data.GetValue(i, columnOfInterest));

            double current = 0;
            others = 0;
            for(int i = 0; i < rows; i++)
            {
                current = (Double) data.GetValue(i, columnOfInterest);
                
                // For example, values 50, 30, 15, 5 give a sum of 100. With OthersCategoryPercent
                // 10, only row 3 (5%) is grouped, so others is 5 and othersRow is 3.
                double percent = (Math.Abs(current)*100 / (double) sum);
                
                if (percent < appear.OthersCategoryPercent)
                {
                    others += Math.Abs(current);
                    // Each grouped row overwrites this, so it ends up holding the highest grouped
                    // row index. It is never reset when nothing is grouped.
                    othersRow = i;
                }
                else
                {
                    rowsToShow.Add(i);
                }
            }

            //Double check that we have others (just in case)
            if (others > 0 && appear.OthersCategoryPercent > 0)
                return true;

            return false;
        }

        /// <summary>
        /// Fills the scene graph for this Layer class
        /// </summary>
        /// <param name="scene"></param>
        public override void FillSceneGraph(SceneGraph scene)
        {
            base.FillSceneGraph( scene );
            // Pie charts use their own legend layout with "others" grouping. All other charts list
            // every row or column.
            if (chart is PieLayer || chart is Pie3DLayer)
            {
                FillSceneGraphPie(scene);
                return;
            }

            LegendAppearance appearance = (LegendAppearance)GetAppearance();
            Rectangle rect = GetOuterDrawRect();

            //apply a buffer zone to the bounds
            Rectangle bounds = new Rectangle(rect.X + boundsBuffer, rect.Y + boundsBuffer, rect.Width - boundsBuffer * 2, rect.Height - boundsBuffer * 2);

            if (bounds.Width <= 0 || bounds.Height <= 0) 
                return;

            //Adjust for legend
            int textPadding = 10;
            int remainingPadding = 100 - textPadding;

            bool byRow = GetColorByRow();
            int count = byRow ? data.GetRowCount() : data.GetColumnCount();

            int sectionW = textPadding * bounds.Width / 100;
            int sectionW2 = remainingPadding * bounds.Width / 100;
            // An empty data set makes count zero and this line divides by zero.
            int sectionH = bounds.Height / count;

            SizeF textSizeFull = Platform.GetStringSizePixels("Test String", appearance.Font);
            SizeF textSizeChar = Platform.GetStringSizePixels("T", appearance.Font);
            int textSize = (int)textSizeFull.Height;

            // now we know how many entries there are, so we can simply put them in as we go
            string[] labels = new string[count];
            for (int i = 0; i < count; ++i)
            {
                // Unlike the pie path, position i is both the data index and the legend position,
                // so these labels are the ones drawn.
                labels[i] = GetLabel(i, appearance.FormatString);
            }
                
              //Set the max text width to 90% of sth
            int avgWidth = Platform.GetStringArrayAverageSizePixels(labels, appearance.Font, 90);

            int sqSize = textSize;
            sectionW = sqSize;
            int actualSW = sectionW;
            int labelSpacing = sectionW * 3;
            int currY = 0;
            int currX = 0;

            //Add some spacing to sectionH
            textSize = textSize + textSize / 2;

            string moreText = SR.GetString("SR_27");
            for (int i = 0; i < count; ++i)
            {
                //FIrst, see if there's room along X before we move on to Y
                if (textSize * currY + textSize > bounds.Height)
                {
                    //Max out X if we have gone past the end
                    if (i != 0)
                        currX = currX + avgWidth + sqSize + labelSpacing;

                    // Same overflow rule as the pie legend. The first entry that does not fit in a
                    // new column ends the legend with the "more" note.
                    if (currX + avgWidth > bounds.Width)
                    {
                        Font smallerFont = new Font(System.Drawing.FontFamily.GenericSansSerif, 7);
                        SizeF size = Platform.GetStringSizePixels(moreText,smallerFont);
                        Text text = new Text(new Point(bounds.Right - (int)size.Width, bounds.Bottom - (int)size.Height + 5), moreText);
                        text.GetLabelStyle().Font = smallerFont;
                        scene.Add( text );
                        return;
                    }

                    //Reset Y
                    currY = 0;
                }

                Box box = new Box(new Point(bounds.X + currX, bounds.Y + textSize * currY), sqSize,actualSW);
                box.drawColor = GetOutlineColor(i);
                // Alpha is forced to 255 so that legend squares stay opaque even when the series
                // color is translucent.
                box.fillColor = Color.FromArgb(255, GetFillColor(i));

                scene.Add(box);

                // The label is limited to one average label plus the column gap, and clipped, so a
                // long label cannot spill over into the next column.
                int lWidth = Math.Min(avgWidth + labelSpacing, bounds.Width - (int)textSizeChar.Width);
                Rectangle rect2 = new Rectangle(bounds.X + currX + sqSize, bounds.Y + textSize * currY, lWidth, bounds.Height);
                Text legend = 
                    new Text(rect2, GetLabel(i, appearance.FormatString), new LabelStyle());
                legend.labelStyle.Font = appearance.Font;
                legend.labelStyle.FontColor = appearance.FontColor;
                legend.labelStyle.ClipText = true;
                legend.labelStyle.HorizontalAlign = StringAlignment.Near;
                legend.labelStyle.VerticalAlign = StringAlignment.Near;
                scene.Add( legend );

                currY += 1;
            }
        }

        /// <summary>
        /// Writes the item number and its row or column label into the shared ChartCore.Environment
        /// before the keywords in the format are replaced. These entries remain after the call.
        /// </summary>
        private string GetLabel(int i, string format)
        {
            ChartCore.Environment["LABEL_RENDER_LOCATION"] = LabelRenderLocation.Legend;
            ChartCore.Environment["ITEM_NUMBER"] = i;

            if (GetColorByRow())
            {
                ChartCore.Environment["ITEM_LABEL"] = data.GetRowLabel(i);
            }
            else
            {
                ChartCore.Environment["ITEM_LABEL"] = data.GetColumnLabel(i);
            }

            return LabelFormatter.ReplaceKeywords( format );
        }

        private Color GetFillColor(int i)
        {
            // Color-by-row reads the color by row index; otherwise it reads by column index.
            return GetColorByRow() ? colorModel.GetFillColor(i, 0, 0) : colorModel.GetFillColor(0, i, 0);
        }

        private Color GetOutlineColor(int i)
        {
            // Unlike GetFillColor, the outline color is always looked up in the column position,
            // whatever GetColorByRow returns.
            return colorModel.GetOutlineColor( 0, i, 0 );
        }

        private bool GetColorByRow()
        {
            // Assumes colorModel is a SimpleColorModel; any other model makes this cast throw.
            return ((Infragistics.UltraChart.Core.ColorModel.SimpleColorModel)colorModel).GetColorByRow();
        }
    }
}
