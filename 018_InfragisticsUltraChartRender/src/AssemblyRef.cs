/*
 * Holds a single constant string, the base name for the render namespace's resources.
 */
#region Using Directives
using System.Resources;
#endregion // using

namespace Infragistics.UltraChart.Render
{
	internal class AssemblyRef			
	{
		public const string BaseResourceName = "Infragistics.UltraChart.Render.Strings";
	}
}
