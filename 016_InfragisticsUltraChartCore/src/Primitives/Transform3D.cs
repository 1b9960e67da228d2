namespace Infragistics.UltraChart.Core.Primitives
{
	/// <summary> 
	/// Transform3D is the primitive used to indicate
	/// an abrupt change in two or three-dimensional space
	/// when the Scene is rendered.
	/// </summary>
	public class Transform3D : Primitive
	{
		#region Public Instance Variables
		/// <summary>
		/// Applied as a transform change when the scene reaches this primitive during rendering.
		/// </summary>
		public Util.Matrix3D xform;				// the 3D transformation matrix
		#endregion Public Instance Variables

		#region Construction/Destruction
		/// <summary>Create a Transform3D primitive using a valid Matrix3D reference.</summary>
		public Transform3D(Util.Matrix3D matrix)
		{
			this.xform = matrix;
		}
		#endregion Construction/Destruction
	}
}
