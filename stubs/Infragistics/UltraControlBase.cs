// Stand-in for Infragistics.Win.UltraControlBase: a WinForms control with an appearance, a UI-element root and property-change notifications.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Shared;

namespace Infragistics.Win
{
    public abstract class UltraControlBase : Control
    {
        private AppearanceHolder appearanceHolder;

        public event Infragistics.Shared.PropertyChangedEventHandler PropertyChanged;

        protected virtual ControlUIElementBase ControlUIElement { get { return null; } }
        /// <summary>Whether the control draws with the system theme (kept as set).</summary>
        public bool SupportThemes { get; set; } = true;

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
        public AppearanceBase Appearance
        {
            get
            {
                if (appearanceHolder == null) { appearanceHolder = new AppearanceHolder(); appearanceHolder.SubObjectPropChanged += OnAppearanceChanged; }
                return appearanceHolder.Appearance;
            }
            set { Appearance.GetType(); appearanceHolder.Appearance = value; }
        }
        public bool HasAppearance { get { return appearanceHolder != null && appearanceHolder.HasAppearance; } }
        public void ResetAppearance() { if (appearanceHolder != null) appearanceHolder.Reset(); }
        protected bool ShouldSerializeAppearance() { return appearanceHolder != null && appearanceHolder.ShouldSerialize(); }

        private void OnAppearanceChanged(PropChangeInfo info)
        {
            ApplyAppearance();
            OnAppearanceSubObjectPropChanged(info);
        }
        /// <summary>Called when the control's appearance changes.</summary>
        protected virtual void OnAppearanceSubObjectPropChanged(PropChangeInfo info) { }

        /// <summary>Puts the appearance's colours and font on the control.</summary>
        protected virtual void ApplyAppearance()
        {
            if (!HasAppearance) return;
            AppearanceBase a = Appearance;
            if (!a.BackColor.IsEmpty && (a.BackColor.A == 255 || GetStyle(ControlStyles.SupportsTransparentBackColor))) base.BackColor = a.BackColor;
            if (!a.ForeColor.IsEmpty) base.ForeColor = a.ForeColor;
            if (a.FontData.ShouldSerialize()) base.Font = a.FontData.CreateFont(base.Font);
        }

        protected void NotifyPropChange(Enum propId) { NotifyPropChange(propId, null); }
        protected virtual void NotifyPropChange(Enum propId, PropChangeInfo trigger)
        {
            var h = PropertyChanged;
            if (h != null) h(this, new Infragistics.Shared.PropertyChangedEventArgs(new PropChangeInfo(this, propId, trigger)));
        }

        /// <summary>
        /// The stub only sizes and lays out the element tree before the base paint, so nothing
        /// draws the elements; in Infragistics, the root element draws the control at this point.
        /// </summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            ControlUIElementBase root = ControlUIElement;
            if (root != null) { root.Rect = ClientRectangle; root.VerifyChildElements(true); }
            base.OnPaint(e);
        }
    }

    /// <summary>Designer of the stand-in controls (plain control designer).</summary>
    public class UltraControlDesigner : System.Windows.Forms.Design.ControlDesigner { }
}
