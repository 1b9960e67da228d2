using System;
using System.Drawing.Imaging;
using Infragistics.UltraChart.Shared.Exceptions;


namespace Infragistics.UltraChart.Render
{
	/// <summary>
	/// This class serves to write a rendered image to
	/// a file.  The chart writer associates a file path
	/// and an image with a specific writer type.  The
	/// Image's ChartBitmap property from the renderer
	/// class is generally used when writing the image
	/// to the file.  Once the image is written, it
	/// reflects in the file the chart image dimensions
	/// that were given to the Renderer class at the
	/// time the image was rendered.
	/// </summary>
	public class FileWriter : ChartWriter
	{
		/// <summary>
		/// Initializes a new instance of the <see cref="FileWriter"/> class.
		/// This method does nothing.
		/// </summary>
		public FileWriter()
		{
		}

		/// <summary>
		/// Writes the supplied chart bitmap to the specified file path. The format of the 
		/// file is determined by the image type parameter.
		/// </summary>
		/// <param name="chartBitmap"></param> The bitmap to write.
		/// <param name="imageType"></param> The format of the output file.
		/// <param name="filePath"></param> The full file path of the resultant output file.
		public void WriteFile(System.Drawing.Bitmap chartBitmap, ChartRender.RenderImageType imageType, string filePath)
		{ 
			
			ImageFormat format;

			switch (imageType)
			{
				case ChartRender.RenderImageType.ImageTypeBmp:
					format = ImageFormat.Bmp;
					break;
				case ChartRender.RenderImageType.ImageTypeJpg:
					format = ImageFormat.Jpeg;
					break;
				case ChartRender.RenderImageType.ImageTypeGif:
					format = ImageFormat.Gif;
					break;
				case ChartRender.RenderImageType.ImageTypePng:
					format = ImageFormat.Png;
					break;
				// Any value outside the enum falls back to JPEG.
				default:
					format = ImageFormat.Jpeg;
					break;
			}

			try
			{
				chartBitmap.Save(filePath, format);
			}
			catch (Exception e)
			{
				Console.WriteLine(e.Message);
				// Any save failure is reported as an invalid path, whatever its real cause.
				throw new PathInvalidException(SR.GetString("SR_0"));      
			}
			
		}
	}
}
