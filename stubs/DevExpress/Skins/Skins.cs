// Stand-in for DevExpress Skins: skin lookups answer with the plain system colours.
using System.Drawing;

namespace DevExpress.Skins
{
    public class SkinColor
    {
        public Color BackColor { get; set; } = SystemColors.Control;
        public Color BackColor2 { get; set; } = SystemColors.Control;
        public Color ForeColor { get; set; } = SystemColors.ControlText;
    }
    public class SkinElement
    {
        public SkinElement(string name) { Name = name; }
        public string Name { get; private set; }
        public SkinColor Color { get; } = new SkinColor();
    }
    public class Skin
    {
        public SkinElement this[string elementName] { get { return new SkinElement(elementName); } }
    }
    public static class GridSkins
    {
        public const string SkinGridGroupPanel = "GridGroupPanel";
        /// <summary>
        /// Ignores lookAndFeel; DevExpress returns the skin of the active look and feel.
        /// </summary>
        public static Skin GetSkin(object lookAndFeel) { return new Skin(); }
    }
}
