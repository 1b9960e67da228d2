/*
 * Output image formats: Jpeg 0, Bmp 1, Png 2 and Tiff 3.
 */
namespace Infragistics.UltraChart.Shared.Styles {
	public enum SupportedImageType
	{
		Jpeg,
		Bmp,
		Png,
		Tiff
	}
}
