using System;
using Infragistics.UltraChart.Resources;
using Primitives = Infragistics.UltraChart.Core.Primitives;

namespace Infragistics.UltraChart.Render
{
	/// <summary>
	/// ChartRender. Represents a Render subsystem down to DrawPrimitive layer
	/// </summary>
	public class ChartRender
	{
		private RenderLine						renderLine;
		private RenderPolyline					renderPolyline;
		private RenderEllipse					renderEllipse;	
		private RenderPolygon					renderPolygon;
		private RenderText						renderText;
		private RenderBox						renderBox;
		private RenderPointSet					renderPointSet;
		private RenderSymbol					renderSymbol;
		private RenderWedge						renderWedge;
		private RenderArc						renderArc;
		private RenderImage						renderImage;
		private RenderGraphicsContext			renderGraphicsContext;
		private FennebexDevice3D						device3d;
		private FennebexGraphics3D					graphics3d;

		private System.Drawing.Bitmap			chartImage;		


		private IChartComponent component;

		/// <summary>
		/// RenderImageType. Enumeration of supported Output formats
		/// </summary>
		public enum RenderImageType
		{
			ImageTypeJpg	= 0x0,
			ImageTypeBmp	= 0x1,
			ImageTypeGif	= 0x2,
			ImageTypePng	= 0x3
		}

		/// <summary>
		/// Instance of FennebexDevice3D used to provide 3d drawing
		/// </summary>
		public FennebexDevice3D Device
		{ get{return(device3d);} }

		/// <summary>
		/// .ctor
		/// </summary>
		/// <param name="component"></param>
		public ChartRender(IChartComponent component)
		{
			this.component = component;			

			// A default 500 by 500 bitmap exists before the first render; RenderChart replaces it
			// when the scene size differs.
			CreateChartBitmap(500, 500);

			CreateRenderObjects();

			device3d = new FennebexDevice3D( this.component );
			graphics3d = new FennebexGraphics3D();
		}
			
		/// <summary>
		/// The rendered Chart image
		/// </summary>
		public System.Drawing.Image ChartImage
		{ get{return(chartImage);} }


		/// <summary>
		/// Gets a reference to the 2-d graphics context of the current image
		/// </summary>
		/// <returns></returns>
		public System.Drawing.Graphics GetGraphics()
		{
			// Each call returns a new Graphics object, and disposing it is left to the caller.
			return (System.Drawing.Graphics.FromImage(this.chartImage) );
		}
			
		/// <summary>
		/// Renders an SceneGraph into the chartImage object 
		/// </summary>
		/// <param name="scene">The SceneGraph used to render the image</param>
		/// <param name="sceneWidth">The width of the SceneGraph</param>
		/// <param name="sceneHeight">The Height of the SceneGraph</param>
		public void RenderChart(Infragistics.UltraChart.Core.SceneGraph scene, int sceneWidth, int sceneHeight)
		{
			//Make sure the resulting image is large enough to encapsulate 
			if (scene == null)
				return;

			// An empty scene returns early and leaves the previous image in place.
			if (scene.Count() == 0)
				return;

			// The bitmap is only rebuilt on a size change; otherwise it is painted white again so
			// an earlier chart does not show through.
			if ( (chartImage.Width != sceneWidth) || (chartImage.Height != sceneHeight) )
				CreateChartBitmap(sceneWidth, sceneHeight);
			else
				ClearImageBuffer();

			//Construct a Graphics context
			//
			using (System.Drawing.Graphics g = System.Drawing.Graphics.FromImage(chartImage))
			{
				RenderSceneGraph(scene, g);
			}

		}

		/// <summary>
		/// Render a Scene Graph
		/// </summary>
		public void RenderSceneGraph(Infragistics.UltraChart.Core.SceneGraph scene, System.Drawing.Graphics g)
		{
			if ((scene == null) || (g == null))
				return;
			
			g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;

			// Sorting first sets the paint order, since flat shapes are drawn at once as they are
			// met.
			scene.Sort();
			Primitives.Primitive p;
			System.Collections.IEnumerator primitives = scene.GetEnumerator();
			primitives.Reset();

			// Both 3D stores are reset so no instructions from an earlier render are painted
			// again.
			device3d.Init();
			graphics3d.Init();

			while (primitives.MoveNext())
			{
				p = (Primitives.Primitive)primitives.Current;
				
				if (p is Primitives.Line)
				{
					renderLine.Draw(p, g);
				}
				else if (p is Primitives.Text3D)
				{
					graphics3d.DrawString3D((Primitives.Text3D)p);
				}
				else if (p is Primitives.Text)			
				{
					renderText.Draw(p, g);
				}
				else if (p is Primitives.Box)			
				{
					renderBox.Draw(p, g);
				}
				else if (p is Primitives.Ellipse)
				{
					renderEllipse.Draw(p, g);
				}
				else if (p is Primitives.PointSet)		
				{
					renderPointSet.Draw(p, g);
				}
				else if (p is Primitives.Symbol)		
				{
					renderSymbol.Draw(p, g);
				}
				else if (p is Primitives.Polygon)		
				{
					renderPolygon.Draw(p, g);
				}
				else if (p is Primitives.Polyline)		
				{
					renderPolyline.Draw(p, g);
				}
				else if (p is Primitives.Wedge)			
				{
					renderWedge.Draw(p, g);
				}
				else if (p is Primitives.Arc)			
				{
					renderArc.Draw(p, g);
				}
				else if (p is Primitives.ChartImage)	
				{
					renderImage.Draw(p, g);
				}
				else if (p is Primitives.GraphicsContext)
				{
					renderGraphicsContext.Draw(p, g);
				}
				else if ( p is Primitives.FennebexOff )
				{
					graphics3d.DrawOff((Primitives.FennebexOff)p, (Primitives.PrimitiveShape)p);
				}
				else if ( p is Primitives.Sphere )
				{
					graphics3d.FillSphere3D((Primitives.Sphere)p);
				}
				else if ( p is Primitives.Box3D )
				{
					graphics3d.DrawBox3D((Primitives.Box3D)p);
				}
				else if ( p is Primitives.Line3D )
				{
					graphics3d.DrawLine3D((Primitives.Line3D)p);
				}
				else if ( p is Primitives.Wedge3D )
				{
					graphics3d.DrawWedge3D((Primitives.Wedge3D)p);
				}
				else if ( p is Primitives.Polyline3D )
				{
					graphics3d.DrawPolyline3D((Primitives.Polyline3D)p);
				}
				else if ( p is Primitives.Epoch )
				{
					// The Device command, which almost always appears
					// first in the list is handled specially.  It indicates
					// a command to go ahead and draw down because the Epoch
					// represents a layering.
					
					switch ( ((Primitives.Epoch)p).type )
					{
						// A Device epoch paints the 3D shapes collected so far, then starts a
						// fresh batch, so later flat shapes can be drawn over them.
						case Primitives.EpochType.Device:
							device3d.Download(graphics3d);
							device3d.Paint(g);
							graphics3d.Init();
							device3d.Init();
							break;
						case Primitives.EpochType.Bounds:
							// The payload is unboxed as a Rectangle, so any other payload type
							// throws here.
							device3d.Bounds = (System.Drawing.Rectangle)((Primitives.Epoch)p).Payload;
							break;
						case Primitives.EpochType.NewObjects:
							device3d.ObjectWise = true;
							break;
						case Primitives.EpochType.NewTrip:
							device3d.ObjectWise = false;
							break;
						case Primitives.EpochType.CullOn:
							device3d.FaceCulling = true;
							break;
						case Primitives.EpochType.CullOff:
							device3d.FaceCulling = false;
							break;
						case Primitives.EpochType.WireFrameOn:
							device3d.WireFrame = true;
							break;
						case Primitives.EpochType.WireFrameOff:
							device3d.WireFrame = false;
							break;
					}
				}				
			}
			// Whatever 3D shapes remain after the last epoch are painted last, on top of the flat
			// shapes.
			device3d.Download(graphics3d);
			device3d.Paint(g);
		}



		/// <summary>
		/// Gets a clone of the rendered chart Image
		/// </summary>
		/// <returns></returns>
		public System.Drawing.Bitmap GetImage() 
		{
			// A copy is returned so the caller can keep or dispose it while this renderer goes on
			// drawing into its own bitmap.
			return((System.Drawing.Bitmap)chartImage.Clone());
		}

		/// <summary>
		/// Creates a chart image with the given width and Height dimensions
		/// </summary>
		/// <param name="width"></param> The desired chart image width
		/// <param name="height"></param> THe desired chart image height
		private void CreateChartBitmap(int width, int height)
		{
			//Layout doesn't know what size the image is...
			if( (width == 0) || (height == 0))
			{
				// A zero width or height becomes 1 by 1 because a Bitmap cannot be created with a
				// zero size.
				width = 1;
				height = 1;
			}
			this.chartImage = new System.Drawing.Bitmap( width, height, System.Drawing.Imaging.PixelFormat.Format32bppArgb  );
			ClearImageBuffer();
		}


		///<summary>
		/// Clears the image buffer.
		///</summary>
		private void ClearImageBuffer()
		{
			using (System.Drawing.Graphics g = System.Drawing.Graphics.FromImage(this.chartImage))
			{
				// The background is filled white, not transparent, even though the format has alpha,
				// so JPEG and BMP export look the same as PNG.
				g.FillRectangle(new System.Drawing.SolidBrush( System.Drawing.Color.White ), 0, 0, this.chartImage.Width, this.chartImage.Height);
			}
		}


		///<summary>
		/// Creates all render objects used by the RenderChart 
		/// method.
		///</summary>
		private void CreateRenderObjects()
		{
			renderLine				= new RenderLine();
			renderPolyline			= new RenderPolyline();
			renderEllipse			= new RenderEllipse();
			renderPolygon			= new RenderPolygon();
			renderText				= new RenderText();
			renderBox				= new RenderBox();
			renderPointSet			= new RenderPointSet();
			renderSymbol			= new RenderSymbol();
			renderWedge				= new RenderWedge();
			renderArc				= new RenderArc();
			renderImage				= new RenderImage();
			renderGraphicsContext	= new RenderGraphicsContext();
		}
	}
}
