#region Using directives
using System.Drawing;

using Infragistics.UltraChart.Data;
using Infragistics.UltraChart.Resources;
using Infragistics.UltraChart.Resources.Appearance;
#endregion //Using directives

namespace Infragistics.UltraChart.Core.Layers
{
	/// <summary>
	/// The starting point for all chart layers. This is an abstract class
	/// that is really of no use except to be sub-classed by higher level layer. It does provide
	/// the basic framework for a layer to leverage up the chain - such as the notion of a layer
	/// always requiring a reference to a data set.
	/// </summary>
	public abstract partial class Layer 
	{
		//Properties
		protected IChartComponent	component;
		/// <summary>
		/// Assigned by the base constructor that ChartLayer chains to.
		/// </summary>
		protected ChartCore			Core;
		protected Rectangle			outerBounds;
		protected Rectangle			innerBounds;
		protected IChartData		data;
		private   bool				visible;
		/// <summary>
		/// Returns the appearance of the layer. The value that can be returned is not defined by
		/// as being a part of IChartComponent. Instead, individual ChartAppearance objects must
		/// define appropriate places to fetch values. Care should be taken not the manipulate the
		/// values returned from this method.
		/// </summary>
		/// <returns>An object derived from ChartAppearance, or a ChartAppearance adapter that satisfies that layer's need.</returns>
		public virtual ChartAppearance GetAppearance() 
		{
			return null;
		}

		/// <summary>
		/// Fills the given scene graph with all the necessary primitives to initiate a fully
		/// functional chart layer. It is the responsibility of the SceneGraph, once rendered, to
		/// detect the objects of interest in the chart layer and return a bounding array back to
		/// Core.
		/// </summary>
		/// <param name="scene">The scene graph of interest in this operation.</param>
		public virtual void FillSceneGraph(SceneGraph scene) 	{ }

		/// <summary>
		/// Sets the bounds of the outer most rectangle of this layer; the outer bounds.
		/// </summary>
		/// <param name="bounds">The bounds to assign to this chart layer</param>
		public virtual void SetBounds(Rectangle bounds) 
		{
			// Setting the bounds always recomputes innerBounds, so subclasses that derive sizes
			// from innerBounds, such as the 3D volume, stay in step.
			this.outerBounds = bounds;
			this.CalculateInnerBounds();
		}

		/// <summary>
		/// Sets the bounds of the outer most rectangle of this layer; the outer bounds.
		/// </summary>
		/// <param name="x">The x value of location to assign to this chart layer</param>
		/// <param name="y">The y value of location to assign to this chart layer</param>
		/// <param name="width">The width of this layer</param>
		/// <param name="height">The height of this layer</param>
		public virtual void SetBounds(int x, int y, int width, int height) 
		{
			this.SetBounds(new Rectangle(x, y, width, height));
		}

		/// <summary>
		/// Returns the bounds of the outer most rectangle of this layer; the outer bounds.
		/// </summary>
		/// <returns>A Rectangle reflecting the bounds of this layer's outer edge.</returns>
		public Rectangle GetOuterBounds() 
		{
			return this.outerBounds;
		}

		/// <summary>
		/// Returns the bounds of the inner most rectangle of this layer; the innerbounds.
		/// </summary>
		/// <returns>A Rectangle reflecting the bounds of this layer's inner edge.</returns>
		public Rectangle GetInnerBounds() 
		{
			return this.innerBounds;
		}

		/// <summary>
		/// Returns the data associated with this layer.
		/// </summary>
		/// <returns>An object compliant with IChartData; typically a ChartData object.</returns>
		public virtual IChartData GetData() 
		{
			return this.data;
		}

		/// <summary>
		/// Sets the data associated with this layer.
		/// </summary>
		/// <param name="data">The data to be assigned to this layer. Generally, this data is to be used to drive the layer.</param>
		public virtual void SetData(IChartData data) 
		{
			// This only stores the data reference. Validation happens later through
			// IsDataValidForChart.
			this.data = data;
		}

		/// <summary>
		/// Returns a string used to relay information to the Adapter layer as to why a layer
		/// has failed. Typically called when the layer does not have sufficient data to be rendered.
		/// </summary>
		/// <returns>A string indicating why the layer could not be rendered.</returns>
		public virtual string GetDataInvalidMessage() 
		{
			return SR.GetString("SR_11");
		}

		/// <summary>
		/// Returns the visibility state of this layer.
		/// </summary>
		/// <returns>True if this layer should, in fact, be used to generate a SceneGraph</returns>
		public virtual bool IsVisible() 
		{
			return this.visible;
		}

		/// <summary>
		///  Sets the visibility state of this layer.
		/// </summary>
		/// <param name="visible">To determine if this layer should contribute to the chart.</param>
		public virtual void SetVisible(bool visible) 
		{
			this.visible = visible;
		}
	}
}
