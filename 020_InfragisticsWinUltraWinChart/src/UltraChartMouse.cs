using System.Windows.Forms;

using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Shared.Events;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.Win.UltraWinChart
{
	/// <summary>
	/// Mouse handling of the chart: hover highlights the data item under the pointer and updates
	/// the tooltip; releasing a button over a data item raises ChartDataClicked.
	/// </summary>
	public partial class UltraChart
	{
		private void UltraWinChart_MouseMove(object sender, MouseEventArgs e)
		{
			PrimitiveShape hit = this.chartCore.GetChartPrimitiveFromPoint(e.Location) as PrimitiveShape;
			if (hit != null && (hit.row == -1 || hit.column == -1))
				hit = null;
			if (!object.ReferenceEquals(hit, OldHitPrimitive))
			{
				UnliteOldOne();
				if (hit != null)
					HilightNewOne(hit);
				else
					((IChartComponent)this).Invalidate(CacheLevel.DATA);
				OldHitPrimitive = hit;
			}
			if (this.adornmentLayer.OnMouseMove(e.X, e.Y))
				Invalidate();
		}

		private void UltraWinChart_MouseUp(object sender, MouseEventArgs e)
		{
			if (this.adornmentLayer.OnMouseClick(e.X, e.Y))
				Invalidate();
			ChartDataEventArgs args = ((IChartComponent)this).GetChartInfoFromPoint(e.Location);
			if (args != null)
				OnChartDataClicked(args);
		}
	}
}
