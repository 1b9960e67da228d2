#region Using directives

using System;
using System.Drawing;

using Infragistics.UltraChart;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Shared.Styles;
using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Core.ColorModel;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Core.Util;

#endregion

namespace Infragistics.UltraChart.Core.Layers
{
    ///<summary>
    /// Used to draw Heat Maps
    ///</summary>
    public class HeatMapLayer : ChartLayer 
    {
        /// <summary>
        /// Constructs an instance of <see cref="HeatMapLayer"/> class.
        /// </summary>
        /// <param name="component"></param>
        /// <param name="core"></param>
        public HeatMapLayer(IChartComponent component, ChartCore core) : base (component, core)
        {

        }

        ///<summary>
        /// Returns the <see cref="ChartAppearance"/>
        ///</summary>
        public override ChartAppearance GetAppearance()
        {
            // The appearance is always fetched from the component under the HeatMap type.
            ChartAppearance appearance = component.GetChartAppearance (ChartAppearanceTypes.HeatMap);

            return appearance;
        }

        /// <summary>
        /// Handles all layout issues for the HeatMapLayer.
        /// </summary>
        /// <param name="scene">Data rendering target representing the layout of this layer.</param>
        /// <param name="cell">Cell location and size.</param>
        /// <param name="topLeftColor">The color on the top left.</param>
        /// <param name="topRightColor">The color on the top right.</param>
        /// <param name="bottomLeftColor">The color at the bottom left.</param>
        /// <param name="bottomRightColor">The color at the bottom right.</param>
        /// <param name="subsets">The amount the cells of the grid will be broken up into at every iteration.</param>
        /// <param name="i">Row to place in.</param>
        /// <param name="j">Column to place in.</param>
        protected void PaintCell(SceneGraph scene, Rectangle cell, 
            Color topLeftColor, Color topRightColor, Color bottomLeftColor, Color bottomRightColor,
            int subsets, int i, int j)
        {
            // The middle-left and middle-right values are actually diagonal averages (top-left
            // with bottom-right, bottom-left with top-right). colorMiddleMiddle is the average of
            // those two diagonals, not of the left and right edges.
            Color colorMiddleLeft   = this.ScaleColor(topLeftColor, bottomRightColor);
            Color colorMiddleRight = this.ScaleColor(bottomLeftColor, topRightColor);
            Color colorMiddleMiddle   = this.ScaleColor(colorMiddleLeft, colorMiddleRight);
            Color topMiddle = this.ScaleColor(topLeftColor, topRightColor);
            Color leftMiddle = this.ScaleColor(topLeftColor, bottomLeftColor);
            Color rightMiddle = this.ScaleColor(topRightColor, bottomRightColor);
            Color bottomMiddle = this.ScaleColor(bottomLeftColor, bottomRightColor);

            // The half sizes are rounded up, so for an odd size the quadrants overlap by one pixel
            // past the cell. For example, a width of 11 gives halves of 6, and the right half
            // spans 6 to 12.
            int myWidth = (int)(cell.Width/2.0 + 0.5);
            int myHeight = (int)(cell.Height/2.0 + 0.5);

            Rectangle topLeft      = new Rectangle(cell.Left,           cell.Top,           myWidth, myHeight);
            Rectangle topRight     = new Rectangle(cell.Left + myWidth, cell.Top,           myWidth, myHeight);
            Rectangle bottomLeft   = new Rectangle(cell.Left,           cell.Top + myHeight, myWidth, myHeight);
            Rectangle bottomRight  = new Rectangle(cell.Left + myWidth, cell.Top + myHeight, myWidth, myHeight);

            // Each level splits the cell into four quadrants. subsets of n therefore produces 4^n
            // boxes for each cell, all tagged with the same row i and column j for hit testing.
            if (subsets > 1)
                PaintCell(scene, topLeft, topLeftColor, topMiddle, leftMiddle, colorMiddleMiddle, subsets - 1, i, j);
            else
            {
                Box curr1 = new Box(topLeft);
                // The leaf color blends this corner, the center, and the two adjacent edge
                // midpoints, so neighbouring quadrants shade towards each other.
                Color first = ScaleColor(topLeftColor, colorMiddleMiddle);
                Color second = ScaleColor(topMiddle, leftMiddle);
                //Now set it to them both mixed together for a more accurate picture
                curr1.fillColor = ScaleColor(first, second);
                curr1.drawColor = Color.Transparent;
                curr1.row = i;
                curr1.column = j;
                curr1.hitMe = true;
                scene.Add(curr1);
            }

            if (subsets > 1)
                PaintCell(scene, topRight, topMiddle, topRightColor, colorMiddleMiddle, rightMiddle, subsets - 1, i, j);
            else
            {
                Box curr2 = new Box(topRight);
                Color first = ScaleColor(topRightColor, colorMiddleMiddle);
                Color second = ScaleColor(topMiddle, rightMiddle);
                //Now set it to them both mixed together for a more accurate picture
                curr2.fillColor = ScaleColor(first, second);
                curr2.drawColor = Color.Transparent;
                curr2.row = i;
                curr2.column = j;
                curr2.hitMe = true;
                scene.Add(curr2);
            }

            if (subsets > 1)
                PaintCell(scene, bottomLeft, leftMiddle, colorMiddleMiddle, bottomLeftColor, bottomMiddle, subsets - 1, i, j);
            else
            {
                Box curr3 = new Box(bottomLeft);
                Color first = ScaleColor(bottomLeftColor, colorMiddleMiddle);
                Color second = ScaleColor(bottomMiddle, leftMiddle);
                //Now set it to them both mixed together for a more accurate picture
                curr3.fillColor = ScaleColor(first, second);
                curr3.drawColor = Color.Transparent;
                curr3.row = i;
                curr3.column = j;
                curr3.hitMe = true;
                scene.Add(curr3);
            }

            if (subsets > 1)
                PaintCell(scene, bottomRight, colorMiddleMiddle, rightMiddle, bottomMiddle, bottomRightColor, subsets - 1, i, j);
            else
            {
                Box curr4 = new Box(bottomRight);
                Color first = ScaleColor(bottomRightColor, colorMiddleMiddle);
                Color second = ScaleColor(bottomMiddle, rightMiddle);
                //Now set it to them both mixed together for a more accurate picture
                curr4.fillColor = ScaleColor(first, second);
                curr4.drawColor = Color.Transparent;
                curr4.row = i;
                curr4.column = j;
                curr4.hitMe = true;
                scene.Add(curr4);
            }
        }

        /// <summary>
        /// Used to calculate a cell's color based on start, end and value
        /// </summary>
        /// <param name="startColor">Starting color.</param>
        /// <param name="endColor">Ending color.</param>
        /// <param name="val">The altitude value to represent.</param>
        protected Color GetAltitudeColor(Color startColor, Color endColor, double val)
        {
            if (startColor == endColor)
                return startColor;

            // compute the distance between the colors
            int dist = (int)Math.Floor( Math.Sqrt ( (endColor.R-startColor.R) * (endColor.R-startColor.R) +
                                                    (endColor.G-startColor.G) * (endColor.G-startColor.G) +
                                                    (endColor.B-startColor.B) * (endColor.B-startColor.B)    ) );

            if (dist == 0)
                return startColor;

            // Maps val into the 0..1 range between the data minimum and maximum. Equal minimum and
            // maximum makes this divide by zero.
            double percentToUs = (val - data.GetDataMin()) / (data.GetDataMax() - data.GetDataMin());

            // start color + percentToUsData * dist * (endcolor - startcolor/dist)
            int cDist = (int)(dist * percentToUs);

            // The step is taken in whole distance units and then divided with integers. For
            // example, black to (255,0,0) gives dist 255, and val at 50% gives cDist 127 and newR
            // 127.
            int newR = startColor.R + cDist * (endColor.R - startColor.R) / dist;
            int newG = startColor.G + cDist * (endColor.G - startColor.G) / dist;
            int newB = startColor.B + cDist * (endColor.B - startColor.B) / dist;

            // Values outside the data range can push a channel past 0..255, so each channel is
            // clamped.
            newR = (newR > 255) ? 255 : newR;
            newG = (newG > 255) ? 255 : newG;
            newB = (newB > 255) ? 255 : newB;

            newR = (newR < 0) ? 0 : newR;
            newG = (newG < 0) ? 0 : newG;
            newB = (newB < 0) ? 0 : newB;

            Color newColor = Color.FromArgb(startColor.A, newR, newG, newB);

            return newColor;
        }

        ///<summary>
        /// Returns the average of 2 colors
        ///</summary>
        ///<param name="startColor"> The first color</param>
        ///<param name="endColor"> The second color</param>
        protected Color ScaleColor(Color startColor, Color endColor)
        {
            // Halves are taken with integer division, so the result rounds down. For example, 255
            // and 0 give 127. Alpha is always taken from the first color.
            Color newColor = Color.FromArgb( startColor.A, (startColor.R + endColor.R) / 2, (startColor.G + endColor.G) / 2, (startColor.B + endColor.B) / 2 );
            return newColor;
        }

        /// <summary>
        /// Returns the invalid data message.
        /// </summary>
        public override string GetDataInvalidMessage()
        {
            return SR.GetString("SR_13");
        }

        /// <summary>
        /// This is called from ValidateData() to verify that the data source is valid.
        /// </summary>
        protected override void ValidateDataForChart() 
        {
            // We need at least two rows and two columns
            if (data.GetColumnCount() < 2 ||
                data.GetRowCount() < 2)
            {
                this.dataIsValid = false;
                return;
            }

            this.dataIsValid = true;
        }
    }
}
