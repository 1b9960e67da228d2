#region Using directives
using System;

using Infragistics.UltraChart.Core.Graphics;
using Infragistics.UltraChart.Core.Primitives;
using Infragistics.UltraChart.Core.Util;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
#endregion //Using directives

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// All 3D layer classes must be derived from this class. This class defines a common
	/// functionality for all 3D layer. Specifically, an attribute called volume is defined, and
	/// initialized to 1's. Therefore, chart sizes should be defined relative to this volume. Anything
	/// less than 1 in any dimension given is clipped. Anything that exceeds the bounds as applicable
	/// to that specific dimension is clipped and colored conservatively.
	/// </summary>
	public class ChartLayer3D : ChartLayer 
	{
		protected Vector3D volume = new Vector3D(1.0f, 1.0f, 1.0f);

		/// <summary>
		/// This 3D layer's constructor requires an IChartComponent (UltraChart or one of the adapters).
		/// </summary>
		/// <param name="component">The derived 3D layer; can be a component directly, or via an adapter.</param>
		/// <param name="chartcore">INTERNAL USE ONLY!</param>
		public ChartLayer3D( IChartComponent component, ChartCore chartcore ) : base( component, chartcore ) { }

		/// <summary>
		/// Calculates the innerbounds of a layer in a manner very specific to 3D layers. Typically, this method is called by SetBounds method.
		/// The phrase 'innerbounds' always references a rectangle that bounds the actual chart; inside said rectangle.
		/// </summary>
		protected override void CalculateInnerBounds() 
		{
			base.CalculateInnerBounds();
			// The cube side is the shorter side of innerBounds. For example, 400 x 300 gives a
			// volume of 300^3, so the chart keeps equal proportions.
			int side = Math.Min(this.innerBounds.Width, this.innerBounds.Height);
			this.volume = new Vector3D((float)side, (float)side, (float)side);
		}

		/// <summary>
		///  Provides the functionality for the layer to 'fill' in a scenegraph and get it all ready for a device context object.
		/// </summary>
		/// <param name="scene"></param>
		public override void FillSceneGraph(SceneGraph scene) 
		{ 
			base.FillSceneGraph(scene);
			// Device setup is added after the base layer's primitives and before any subclass
			// polygons.
			scene.Add(Epoch.DeviceInit(this.innerBounds));
		}
	}
}
