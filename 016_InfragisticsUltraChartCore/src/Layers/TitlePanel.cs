/*
 * One title area of a chart, tied to a fixed location that selects which title appearance it
 * reads. Visibility, extent and text all come from that appearance on each call. FillSceneGraph
 * draws the text with a label style copied from the appearance.
 */
using System;
using System.Drawing;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Resources.Appearance;
using Infragistics.UltraChart.Shared.Styles;

namespace Infragistics.UltraChart.Core.Layers
{
	public class TitlePanel : Layer
	{
		TitleLocation location;


		public TitlePanel(Infragistics.UltraChart.Resources.IChartComponent component, ChartCore core, TitleLocation location) : base(component, core)
		{
			this.location = location;
		}

		public override ChartAppearance GetAppearance()
		{
			// Each location maps to its own appearance type, and any other location gives null.
			switch(this.location)
			{
				case TitleLocation.TopLeft:
					return component.GetChartAppearance(ChartAppearanceTypes.TitleTopLeft);
				case TitleLocation.Left:
					return component.GetChartAppearance(ChartAppearanceTypes.TitleLeft);
				case TitleLocation.Right:
					return component.GetChartAppearance(ChartAppearanceTypes.TitleRight);
				case TitleLocation.Bottom:
					return component.GetChartAppearance(ChartAppearanceTypes.TitleBottom);
				default:
					return null;
			}
		}
		public int GetExtent()
		{
			// The cast assumes the appearance is a TitleAppearance, and a null appearance fails as
			// soon as Extent is read.
			TitleAppearance apnc = (TitleAppearance)GetAppearance();
			return apnc.Extent;
		}
		public override bool IsVisible()
		{
			TitleAppearance apnc = (TitleAppearance)GetAppearance();
			return apnc.Visible;
		}
		public override void FillSceneGraph(SceneGraph scene)
		{ 
			base.FillSceneGraph (scene);

			TitleAppearance apnc = (TitleAppearance)GetAppearance();
			if( apnc.Visible )
			{
				// The render location entry is set before keyword replacement runs and is not
				// reset afterwards.
				ChartCore.Environment[ "LABEL_RENDER_LOCATION" ] = LabelRenderLocation.AxisName;
				string titleText = Infragistics.UltraChart.Core.Util.LabelFormatter.ReplaceKeywords( apnc.Text );
				
				// Note - we are not just setting a plain LabelStyle - we are taking in props like 
				// ClipText (word wrap) and Orientation, so that the formatted title text
				// is rendered properly.
					
				LabelStyle labelStyle = new LabelStyle();
				labelStyle.Font = apnc.Font;
				labelStyle.FontSizeBestFit = apnc.FontSizeBestFit;				
				labelStyle.FontColor = apnc.FontColor;
				labelStyle.ClipText = apnc.ClipText;
				labelStyle.HorizontalAlign = apnc.HorizontalAlign;
				labelStyle.VerticalAlign = apnc.VerticalAlign;
				labelStyle.Orientation = apnc.GetTextOrientation();
				labelStyle.WrapText = apnc.WrapText;
			
				// The text fills the panel's innerBounds, with alignment, orientation and wrapping
				// taken from the appearance.
				scene.Add(new Text(innerBounds, titleText, labelStyle));
			}
			

		}
	}
}
