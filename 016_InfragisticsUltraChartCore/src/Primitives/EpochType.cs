/*
 * Epoch kinds: device init, object and face passes, and culling and wireframe toggles.
 */
namespace Infragistics.UltraChart.Core.Primitives
{
	public enum EpochType 
	{
		None,

		DeviceInit,
		ObjectWise,
		FaceWise,
		FaceCullingOn,
		FaceCullingOff,
		WireframeOn,
		WireframeOff,
		/// <summary>
		/// Bounds follows the WireFrameOff alias, so it gets the value 8.
		/// </summary>
		Device = DeviceInit, NewObjects = ObjectWise, NewTrip = FaceWise, CullOn = FaceCullingOn, CullOff = FaceCullingOff, WireFrameOn = WireframeOn, WireFrameOff = WireframeOff, Bounds
	}
}
