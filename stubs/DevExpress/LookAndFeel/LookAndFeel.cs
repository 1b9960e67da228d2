// Stand-in for DevExpress LookAndFeel: look-and-feel settings are kept and read back; the look stays plain WinForms.
using System;
using System.ComponentModel;
using System.Drawing;

namespace DevExpress.LookAndFeel
{
    public enum LookAndFeelStyle { Flat, UltraFlat, Style3D, Office2003, Skin }

    [TypeConverter(typeof(ExpandableObjectConverter))]
    public class UserLookAndFeel
    {
        static readonly UserLookAndFeel defaultLF = new UserLookAndFeel { UseDefaultLookAndFeel = false, SkinName = "Caramel" };
        string skinName;
        public static UserLookAndFeel Default { get { return defaultLF; } }
        public event EventHandler StyleChanged;
        public UserLookAndFeel() { UseDefaultLookAndFeel = true; }
        public UserLookAndFeel(object owner) : this() { }
        public bool UseDefaultLookAndFeel { get; set; }
        public bool UseWindowsXPTheme { get; set; }
        public LookAndFeelStyle Style { get; set; }
        public string SkinName { get { return UseDefaultLookAndFeel && this != defaultLF ? defaultLF.SkinName : skinName; } set { skinName = value; OnStyleChanged(); } }
        public void Assign(UserLookAndFeel source) { if (source == null) return; Style = source.Style; skinName = source.skinName; UseDefaultLookAndFeel = source.UseDefaultLookAndFeel; UseWindowsXPTheme = source.UseWindowsXPTheme; OnStyleChanged(); }
        void OnStyleChanged() { var h = StyleChanged; if (h != null) h(this, EventArgs.Empty); }
    }

    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel() { }
        public DefaultLookAndFeel(IContainer container) { if (container != null) container.Add(this); }
        public UserLookAndFeel LookAndFeel { get { return UserLookAndFeel.Default; } }
    }

    public static class LookAndFeelHelper
    {
        /// <summary>
        /// Both overloads return the colour unchanged in this stub, whereas DevExpress resolves
        /// system colours through the active skin.
        /// </summary>
        public static Color GetSystemColor(object lookAndFeel, Color color) { return color; }
        public static Color GetSystemColor(Color color) { return color; }
    }
}
