/*
 * Declares what a chart host offers: resizing, invalidation at a CacheLevel, hit-testing a point
 * into ChartDataEventArgs, appearance lookup by ChartAppearanceTypes, a design-mode check, data
 * access and a demo-data reset.
 */
using Infragistics.UltraChart.Shared.Events;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared.Styles;
using System.Drawing;

namespace Infragistics.UltraChart.Resources 
{
    public interface IChartComponent
    {
        void ResizeAll();
        void Invalidate(CacheLevel cacheLevel);
        ChartDataEventArgs GetChartInfoFromPoint(System.Drawing.Point point);
        ChartAppearance GetChartAppearance(ChartAppearanceTypes appearanceType);
        void OnAppearanceChanged();
        bool IsDesignMode();

        //returns a pointer ref = to Chart.Component
        object GetDataRef();

        //resets the demo data
        void ResetDemoData();

        object GetComponentInfo();

    }
}
