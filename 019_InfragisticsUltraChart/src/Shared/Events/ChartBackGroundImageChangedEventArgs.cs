/*
 * Declares the handler signature for background image change events, which take
 * ChartBackgroundImageChangedEventArgs.
 */
namespace Infragistics.UltraChart.Shared.Events
{
    public delegate void ChartBackgroundImageChangedEventHandler(object sender, ChartBackgroundImageChangedEventArgs e);
}
