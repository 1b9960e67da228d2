/*
 * Lays four title panels around the edges of the layer's area and paints the background beneath
 * them. The constructor creates the panels in a fixed order: top-left, left, right, bottom. Every
 * other method reaches a panel by its array index. SetBounds places the visible panels inside the
 * outer bounds, CalculateInnerBounds gives the chart the rectangle they leave free, and
 * FillSceneGraph adds the background and then each visible panel. Visibility and extent come from
 * each panel's appearance, so they are read afresh on every call.
 */
using System.Drawing;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Layers
{
	public class TitleLayer : Layer
	{
		private Color backgroundColor = Infragistics.UltraChart.Resources.DefaultConstants.DefaultTitleLayerBackgroundColor;
		private Color borderColor = Color.Navy;
		private Image backgroundImage = null;
		/// <summary>
		/// Thickness that a hidden panel still reserves in SetBounds; CalculateInnerBounds counts a
		/// hidden panel as 0 instead.
		/// </summary>
		private int borderSize = 5;
		/// <summary>
		/// Index 0 is the top panel, 1 the left, 2 the right and 3 the bottom, and the layout and
		/// drawing methods depend on this order.
		/// </summary>
		public TitlePanel[] titlePanels = new TitlePanel[4];
		private ImageFitStyle image_fit_style = Infragistics.UltraChart.Resources.DefaultConstants.DefaultBackImageFitStyle;

		public TitleLayer(Infragistics.UltraChart.Resources.IChartComponent component, ChartCore core) : base(component, core)
		{
			CreateTitlePanels();
		}

		private void CreateTitlePanels()
		{
			titlePanels[0] = new TitlePanel(component,this.Core,TitleLocation.TopLeft);
			titlePanels[1] = new TitlePanel(component,this.Core,TitleLocation.Left);
			titlePanels[2] = new TitlePanel(component,this.Core,TitleLocation.Right);
			titlePanels[3] = new TitlePanel(component,this.Core,TitleLocation.Bottom);

		}
		public override void SetBounds(Rectangle bounds)
		{
			base.SetBounds(bounds);

			// A hidden panel still reserves borderSize pixels, so its visible neighbours stay off
			// the outer edge. With the top hidden and borderSize 5, the left panel starts 5 pixels
			// below the layer top.
			int topExtent = titlePanels[0].IsVisible() ?	titlePanels[0].GetExtent() : borderSize;
			int leftExtent = titlePanels[1].IsVisible() ?	titlePanels[1].GetExtent() : borderSize;
			int rightExtent = titlePanels[2].IsVisible() ?	titlePanels[2].GetExtent() : borderSize;
			int bottomExtent = titlePanels[3].IsVisible() ? titlePanels[3].GetExtent() : borderSize;

			// The top and bottom panels take the full width, while the left and right panels fit
			// between them. Example: outer height 300, top extent 30 and the bottom panel hidden
			// with borderSize 5 give the side panels a y offset of 30 and a height of 265.
			if( titlePanels[0].IsVisible() )
				titlePanels[0].SetBounds(outerBounds.X,outerBounds.Y,outerBounds.Width,
					topExtent);
			if( titlePanels[1].IsVisible() )
				titlePanels[1].SetBounds(outerBounds.X, outerBounds.Y + topExtent,leftExtent, 
					outerBounds.Height - (topExtent+bottomExtent));
			if( titlePanels[2].IsVisible() )
				titlePanels[2].SetBounds( outerBounds.X + outerBounds.Width - rightExtent, outerBounds.Y + topExtent,rightExtent,
					outerBounds.Height - (topExtent+bottomExtent) );		
			if( titlePanels[3].IsVisible() )
				 titlePanels[3].SetBounds(outerBounds.X, outerBounds.Y + outerBounds.Height-bottomExtent,
					 outerBounds.Width, bottomExtent);

		}
		public override void FillSceneGraph(SceneGraph scene)
		{
			base.FillSceneGraph (scene);

			// The background box has no visible outline, since its colour is transparent and its
			// thickness is zero.
			Box box = new Box( new Rectangle(outerBounds.X,outerBounds.Y,outerBounds.Width,outerBounds.Height) );
			box.drawColor = Color.Transparent;
			box.drawThickness = 0;

			// A background image replaces the fill colour, so the colour is drawn only when no
			// image is set.
			if( backgroundImage != null )
			{
				ChartImage image = new ChartImage(backgroundImage, box.rect);
				image.FitStyle = this.BackgroundImageStyle;

				scene.Add(image);
			}
			else 
			{
				box.fillColor = backgroundColor;												
				scene.Add(box);
			}
			// Panels are added after the background, and only the visible ones are added.
			if( titlePanels[0].IsVisible())		titlePanels[0].FillSceneGraph(scene);
			if( titlePanels[1].IsVisible())		titlePanels[1].FillSceneGraph(scene);
			if( titlePanels[2].IsVisible())		titlePanels[2].FillSceneGraph(scene);
			if( titlePanels[3].IsVisible())		titlePanels[3].FillSceneGraph(scene);

		}
		protected override void CalculateInnerBounds()
		{
			// The chart area is what the visible title panels leave free.
			int topExtent = titlePanels[0].IsVisible() ?	titlePanels[0].GetExtent() : 0;
			int leftExtent = titlePanels[1].IsVisible() ?	titlePanels[1].GetExtent() : 0;
			int rightExtent = titlePanels[2].IsVisible() ?	titlePanels[2].GetExtent() : 0;
			int bottomExtent = titlePanels[3].IsVisible() ? titlePanels[3].GetExtent() : 0;
			
			// Example: outer bounds (0,0,400,300), top extent 30, left panel hidden, right extent
			// 40 and bottom extent 20 give inner bounds (0,30,360,250).
			innerBounds = new Rectangle(outerBounds.X + leftExtent, outerBounds.Y + topExtent, outerBounds.Width - leftExtent - rightExtent, outerBounds.Height - topExtent - bottomExtent);
		}

		public Color GetBackgroundColor()
		{
			return this.backgroundColor;
		}
		public void SetBackgroundColor(Color color)
		{
			this.backgroundColor = color;
		}
		public Color GetBorderColor()
		{
			return(this.borderColor);
		}

		public void SetBorderColor(Color color)
		{
			this.borderColor = color ;
		}

		public Image GetBackgroundImage()
		{
			return(this.backgroundImage);
		}


		public void SetBackgroundImage(Image backImage)
		{
			this.backgroundImage = backImage;
		}

		public ImageFitStyle BackgroundImageStyle
		{
			get { return image_fit_style; }
			set { image_fit_style = value;}
		}
	}
}
