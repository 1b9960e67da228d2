#region Using directives

using System;
using System.ComponentModel;
using Infragistics.UltraChart.Shared;
using Infragistics.UltraChart.Shared.Serializers;
using Infragistics.UltraChart.Shared.Styles;

#endregion

namespace Infragistics.UltraChart.Resources.Appearance
{
	/// <summary>
	/// Class used for specifying the appearance properties of a 3d chart type.
	/// </summary>
	public class View3DAppearance : ChartTypeAppearance
	{
		/// <summary>
		/// Float fields are compared with != against the same constants in the ShouldSerialize
		/// methods, so only exact default values count as unchanged.
		/// </summary>
		private float xrot = DefaultConstants.DefaultView3DXrot;
		private float yrot = DefaultConstants.DefaultView3DYrot;
		private float zrot = DefaultConstants.DefaultView3DZrot;
		private float scale = DefaultConstants.DefaultView3DScale;

		#region Constructors
        
		///<summary>			
		/// Constructor for the View3DAppearance class to handle the chart view 3 dimensional properties for the Primary and Secondary axes.
		///</summary>		
		public View3DAppearance()	:	base()
		{
		}
		
		
		///<summary>			
		/// Constructor for the View3DAppearance class with a parent.
		///</summary>		
		///<param name="component"> The parent IChartComponent</param>
		public View3DAppearance(IChartComponent component)	:	base(component)
		{
		}

		#endregion
        
		#region XRotation
				
		/// <summary>
		/// Specifies the angle of rotation about the X-axis.
		/// </summary>
		[NotifyParentProperty(true)]
		public float XRotation
		{
			get { return xrot; } 
			set 
			{ 
				xrot = value; 								
				// A rotation changes only how the chart is drawn, so the first argument to
				// UpdateAll is false.
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeXRotation()
		{
			return XRotation != DefaultConstants.DefaultView3DXrot;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetXRotation()
		{
			XRotation = DefaultConstants.DefaultView3DXrot;
		}
		#endregion

		#region YRotation

		/// <summary>
		/// Specifies the angle of rotation about the Y-axis.
		/// </summary>
		[NotifyParentProperty(true)]
		public float YRotation
		{
			get { return yrot; } 
			set 
			{ 
				yrot = value; 				
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeYRotation()
		{
			return YRotation != DefaultConstants.DefaultView3DYrot;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetYRotation()
		{
			YRotation = DefaultConstants.DefaultView3DYrot;
		}
		#endregion		

		#region ZRotation
		/// <summary>
		/// Specifies the angle of rotation about the Z-axis.
		/// </summary>		
		[NotifyParentProperty( true )]		
		public float ZRotation
		{
			get
			{
				return this.zrot;
			}
			set
			{
				this.zrot = value;
				this.UpdateAll( false, true );
			}
		}
		
		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeZRotation()
		{
			return this.ZRotation != DefaultConstants.DefaultView3DZrot;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetZRotation()
		{
			this.ZRotation = DefaultConstants.DefaultView3DZrot;
		}
		#endregion // ZRotation


		#region Scale
		/// <summary>
		/// Specifies a floating point value that contributes to the chart's 
		/// Zoom factor (at a high level).
		/// </summary>		
		[NotifyParentProperty(true)]
		public float Scale
		{
			get { return scale; } 
			set 
			{ 
				// No range is enforced, so zero and negative scales are stored as given.
				scale = value; 
				UpdateAll(false, true);
			}
		}

		/// <summary>
		/// Returns true if value has changed.
		/// </summary>
		/// <returns></returns>
		protected bool ShouldSerializeScale()
		{
			return Scale != DefaultConstants.DefaultView3DScale;
		}

		/// <summary>
		/// Resets to default value.
		/// </summary>
		public void ResetScale()
		{
			Scale = DefaultConstants.DefaultView3DScale;
		}
		#endregion
        
		#region Internal Methods
		/// <summary>
		/// This is used by the controller to determine whether the object
		/// has changed and it needs to be serialized.
		/// </summary>
		/// <returns>true if this object has non-default data.</returns>
		[EditorBrowsable(EditorBrowsableState.Never)]
		public bool ShouldSerialize()
		{
			// Stops at the first rotation or scale value that differs from its default.
			return ShouldSerializeXRotation() ||
				   ShouldSerializeYRotation() ||
				   ShouldSerializeZRotation() ||
				   ShouldSerializeScale();
		}
		#endregion
        
		#region ToString
		/// <summary>
		/// Returns a string representation of this instance.
		/// </summary>
		/// <returns>String representation of the object.</returns>
		public override string ToString()
		{
			// Always returns the same fixed resource string, whatever the current values are.
			return SR.GetString("SR_146");
		}
		#endregion
	}
}
