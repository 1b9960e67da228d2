/*
 * Assigns fixed integer codes 0 through 12 to thirteen named drawing and device instructions, so
 * each can be stored or compared as an int.
 */
namespace Infragistics.UltraChart.Render
{
  public enum InstructionSet : int
  {
    DeviceLine = 0,
    DeviceLabel = 1,
    DeviceSphere = 2,
    FillSphere = 3,
    DrawPolygon3D = 4,
    FillPolygon3D = 5,
    DrawPolyline = 6,
    DrawPointSet = 7,
    DrawFace3D = 8,
    Vector3D = 9,
    DrawOff = 10,
    DrawGravityBox = 11,
    DeviceSetting = 12,
  }
}
