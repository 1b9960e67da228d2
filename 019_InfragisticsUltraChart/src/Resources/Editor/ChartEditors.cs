using System.Drawing.Design;

namespace Infragistics.UltraChart.Resources.Editor
{
	// Design-time property editors named by the appearance classes' [Editor] attributes; the
	// property grid falls back to its plain editing for each.
	public class ChartUIEditorBase : UITypeEditor { }
	public class LineStyleEditor : ChartUIEditorBase { }
	public class LineThicknessEditor : ChartUIEditorBase { }
	public class LineCapStyleEditor : ChartUIEditorBase { }
	public class OpacityEditor : ChartUIEditorBase { }
	public class ChartTypeEditor : ChartUIEditorBase { }
	public class View3DEditor : ChartUIEditorBase { }
}
