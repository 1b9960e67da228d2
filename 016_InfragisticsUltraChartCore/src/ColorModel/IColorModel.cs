using System.Drawing;
using Infragistics.UltraChart.Data;

namespace Infragistics.UltraChart.Core.ColorModel
{
    public interface IColorModel
    {
        /// <summary>
        /// Implementations map a data point at the given row and column to a color, so the same
        /// point should give the same color each call.
        /// </summary>
        Color GetOutlineColor(int row, int column, double datavalue);

        /// <summary>
        /// Gets the color the fill shuold be based on the row, column and data values
        /// </summary>
        Color GetFillColor(int row, int column, double dataValue);

        /// <summary>
        /// Gets the integer value that indicates the pattern of the fill based on the row, column and data values.
        /// </summary>
        int GetFillPattern(int row, int column, double dataValue);

        byte GetAlpha();
        void ResetColorModel();

        /// <summary>
        /// The data model given here is what GetData returns and supplies the rows and columns the
        /// color methods are asked about.
        /// </summary>
        void SetData(IChartData dataModel);

        IChartData GetData();

        void SetPalette(Color[] palette);

        Color[] GetPalette();
    }
}
