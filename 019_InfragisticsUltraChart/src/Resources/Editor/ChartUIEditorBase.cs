/*
 * Declares two editor contracts: one carries the edited component, its PropertyDescriptor and
 * context; the other offers apply, cancel, OK, preview and value access for a ChartUIEditorBase.
 */
using System.ComponentModel;

namespace Infragistics.UltraChart.Resources.Editor
{
    public interface IHaveComponent
    {
        object Component { get; set; }
        PropertyDescriptor Property { get; set; }
        ITypeDescriptorContext Context { get; set; }
    }

    public interface IUpdateComponent
    {
        void Apply();
        void Cancel();
        void OK();
        void Preview();

        ChartUIEditorBase Editor { get; set; }

        void SetValue(object val);
        object GetValue();
    }

}
