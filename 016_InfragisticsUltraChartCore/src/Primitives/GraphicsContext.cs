using System.Drawing;

namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary> 
	/// This primitive return information applied to the rendering device (output surface) 
	/// when the Scene is rendered.
	/// </summary>
	public class GraphicsContext : Primitive
	{
		/// <summary>Set new clipping bounding rectangle.</summary>
		/// <param name="rect"/>
		public void SetClipBounds( Rectangle rect )
		{
			// Setting bounds clears the reset request.
			clipBounds = rect;
			resetClip = false;
		}


		/// <summary>Get clipping bounding rectangle.</summary>
		/// <returns>The current clipping bounding rectangle.</returns>
		/// <summary>Asks the renderer to drop any clipping.</summary>
		public void ResetClip() { resetClip = true; }

		public Rectangle GetClipBounds()
		{
			return clipBounds;
		}


		/// <summary>Return whether clipping should be reset.</summary>
		/// <returns>True if the clip bounds should be reset.</returns>
		public bool GetResetClip()
		{
			return resetClip;
		}


		/// <summary>Return whether the renderer should apply the rendering mode.</summary>
		/// <returns>True if the renderer should apply the rendering mode.</returns>
		public bool ApplyRenderingMode()
		{
			return setRenderingMode;
		}


		/// <summary>Return the rendering mode.</summary>
		/// <returns>The smoothing mode to render with.</returns>
		public System.Drawing.Drawing2D.SmoothingMode GetRenderingMode()
		{
			return renderingMode;
		}

		/// <summary>Set the rendering mode.</summary>
		/// <param name="renderingMode"/>
		public void SetRenderingMode( System.Drawing.Drawing2D.SmoothingMode renderingMode )
		{
			this.renderingMode = renderingMode;
			// The flag tells the renderer to apply the mode; before this call the mode is never
			// applied.
			setRenderingMode = true;
		}


		/// <summary>Current clip bounds.</summary>
		Rectangle clipBounds;
		/// <summary>Whether clipping should be reset.</summary>
		bool resetClip;

		/// <summary>Whether rendering should be set.</summary>
		bool setRenderingMode;
		/// <summary>Current rendering mode.</summary>
		System.Drawing.Drawing2D.SmoothingMode renderingMode;
	}
}
