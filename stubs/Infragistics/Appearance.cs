// Stand-in for Infragistics.Win appearances: Appearance objects holding colours, font and alignment, merged into AppearanceData.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Infragistics.Shared;

namespace Infragistics.Win
{
    /// <summary>Font settings of an appearance; unset values keep the control's font.</summary>
    public class FontData
    {
        private readonly AppearanceBase owner;
        internal FontData(AppearanceBase owner) { this.owner = owner; }
        public FontData() { }
        private DefaultableBoolean bold, italic, underline, strikeout;
        private string name;
        private float sizeInPoints;
        public DefaultableBoolean Bold { get { return bold; } set { bold = value; Changed(); } }
        public DefaultableBoolean Italic { get { return italic; } set { italic = value; Changed(); } }
        public DefaultableBoolean Underline { get { return underline; } set { underline = value; Changed(); } }
        public DefaultableBoolean Strikeout { get { return strikeout; } set { strikeout = value; Changed(); } }
        public string Name { get { return name; } set { name = value; Changed(); } }
        public float SizeInPoints { get { return sizeInPoints; } set { sizeInPoints = value; Changed(); } }
        public bool ShouldSerialize() { return bold != 0 || italic != 0 || underline != 0 || strikeout != 0 || name != null || sizeInPoints != 0; }
        public void Reset() { bold = italic = underline = strikeout = DefaultableBoolean.Default; name = null; sizeInPoints = 0; Changed(); }
        private void Changed() { if (owner != null) owner.OnChanged(AppearancePropIds.FontData); }

        /// <summary>The font these settings give when applied to the base font.</summary>
        public Font CreateFont(Font baseFont)
        {
            if (baseFont == null) baseFont = Control.DefaultFont;
            FontStyle st = baseFont.Style;
            if (bold != 0) st = bold == DefaultableBoolean.True ? st | FontStyle.Bold : st & ~FontStyle.Bold;
            if (italic != 0) st = italic == DefaultableBoolean.True ? st | FontStyle.Italic : st & ~FontStyle.Italic;
            if (underline != 0) st = underline == DefaultableBoolean.True ? st | FontStyle.Underline : st & ~FontStyle.Underline;
            if (strikeout != 0) st = strikeout == DefaultableBoolean.True ? st | FontStyle.Strikeout : st & ~FontStyle.Strikeout;
            return new Font(name ?? baseFont.FontFamily.Name, sizeInPoints > 0 ? sizeInPoints : baseFont.SizeInPoints, st);
        }
    }

    /// <summary>The resolved values of an appearance.</summary>
    public struct AppearanceData
    {
        public Color BackColor, BackColor2, BackColorDisabled, BorderColor, BorderColor3DBase, ForeColor, ForeColorDisabled;
        public GradientStyle BackGradientStyle;
        public Cursor Cursor;
        public object Image;
        public Image ImageBackground;
        public HAlign ImageHAlign, TextHAlign;
        public VAlign ImageVAlign, TextVAlign;
        public FontData FontData;

        /// <summary>Copies into data the values of source that are requested and set, and clears those flags.</summary>
        public static void Merge(ref AppearanceData data, ref AppearanceData source, ref AppearancePropFlags requested)
        {
            if (Take(ref requested, AppearancePropFlags.BackColor, !source.BackColor.IsEmpty)) data.BackColor = source.BackColor;
            if (Take(ref requested, AppearancePropFlags.BackColor2, !source.BackColor2.IsEmpty)) data.BackColor2 = source.BackColor2;
            if (Take(ref requested, AppearancePropFlags.BackColorDisabled, !source.BackColorDisabled.IsEmpty)) data.BackColorDisabled = source.BackColorDisabled;
            if (Take(ref requested, AppearancePropFlags.BorderColor, !source.BorderColor.IsEmpty)) data.BorderColor = source.BorderColor;
            if (Take(ref requested, AppearancePropFlags.BorderColor3DBase, !source.BorderColor3DBase.IsEmpty)) data.BorderColor3DBase = source.BorderColor3DBase;
            if (Take(ref requested, AppearancePropFlags.ForeColor, !source.ForeColor.IsEmpty)) data.ForeColor = source.ForeColor;
            if (Take(ref requested, AppearancePropFlags.ForeColorDisabled, !source.ForeColorDisabled.IsEmpty)) data.ForeColorDisabled = source.ForeColorDisabled;
            if (Take(ref requested, AppearancePropFlags.BackGradientStyle, source.BackGradientStyle != GradientStyle.Default)) data.BackGradientStyle = source.BackGradientStyle;
            if (Take(ref requested, AppearancePropFlags.Cursor, source.Cursor != null)) data.Cursor = source.Cursor;
            if (Take(ref requested, AppearancePropFlags.Image, source.Image != null)) data.Image = source.Image;
            if (Take(ref requested, AppearancePropFlags.ImageBackground, source.ImageBackground != null)) data.ImageBackground = source.ImageBackground;
            if (Take(ref requested, AppearancePropFlags.ImageHAlign, source.ImageHAlign != HAlign.Default)) data.ImageHAlign = source.ImageHAlign;
            if (Take(ref requested, AppearancePropFlags.ImageVAlign, source.ImageVAlign != VAlign.Default)) data.ImageVAlign = source.ImageVAlign;
            if (Take(ref requested, AppearancePropFlags.TextHAlign, source.TextHAlign != HAlign.Default)) data.TextHAlign = source.TextHAlign;
            if (Take(ref requested, AppearancePropFlags.TextVAlign, source.TextVAlign != VAlign.Default)) data.TextVAlign = source.TextVAlign;
            // The first source that has any font setting hands over its whole FontData as one
            // unit, so a later source cannot fill in a font part it leaves unset. Infragistics
            // merges the font settings one by one instead.
            if (Take(ref requested, AppearancePropFlags.FontData, source.FontData != null && source.FontData.ShouldSerialize())) data.FontData = source.FontData;
        }
        /// <summary>True when any of the given properties holds a value.</summary>
        public bool HasPropertyBeenSet(AppearancePropFlags prop)
        {
            AppearanceData tmp = new AppearanceData();
            AppearancePropFlags req = prop;
            AppearanceData self = this;
            Merge(ref tmp, ref self, ref req);
            return req != prop;
        }
        private static bool Take(ref AppearancePropFlags requested, AppearancePropFlags flag, bool isSet)
        {
            if ((requested & flag) == 0 || !isSet) return false;
            requested &= ~flag;
            return true;
        }
    }

    /// <summary>Base of appearance objects: a set of optional visual settings that notify their owner on change.</summary>
    [TypeConverter(typeof(ExpandableObjectConverter))]
    public abstract class AppearanceBase : SubObjectBase
    {
        private AppearanceData d;
        private readonly FontData fontData;
        private int alphaLevel;
        /// <summary>
        /// The alpha settings are kept outside d, so MergeData, HasPropertyBeenSet and
        /// ShouldSerialize never see them. An appearance whose only setting is an alpha therefore
        /// counts as unset in this stub, while Infragistics' AppearanceData carries and merges its
        /// alpha values.
        /// </summary>
        private Alpha backColorAlpha, themedElementAlpha, foregroundAlpha;
        protected AppearanceBase() { fontData = new FontData(this); d.FontData = fontData; }
        internal void OnChanged(AppearancePropIds id) { NotifyPropChange(id); }
        public Color BackColor { get { return d.BackColor; } set { d.BackColor = value; OnChanged(AppearancePropIds.BackColor); } }
        public Color BackColor2 { get { return d.BackColor2; } set { d.BackColor2 = value; OnChanged(AppearancePropIds.BackColor2); } }
        public Color BackColorDisabled { get { return d.BackColorDisabled; } set { d.BackColorDisabled = value; OnChanged(AppearancePropIds.BackColorDisabled); } }
        public Color ForeColor { get { return d.ForeColor; } set { d.ForeColor = value; OnChanged(AppearancePropIds.ForeColor); } }
        public Color ForeColorDisabled { get { return d.ForeColorDisabled; } set { d.ForeColorDisabled = value; OnChanged(AppearancePropIds.ForeColorDisabled); } }
        public Color BorderColor { get { return d.BorderColor; } set { d.BorderColor = value; OnChanged(AppearancePropIds.BorderColor); } }
        public Color BorderColor3DBase { get { return d.BorderColor3DBase; } set { d.BorderColor3DBase = value; OnChanged(AppearancePropIds.BorderColor3DBase); } }
        public GradientStyle BackGradientStyle { get { return d.BackGradientStyle; } set { d.BackGradientStyle = value; OnChanged(AppearancePropIds.BackGradientStyle); } }
        public Cursor Cursor { get { return d.Cursor; } set { d.Cursor = value; OnChanged(AppearancePropIds.Cursor); } }
        public object Image { get { return d.Image; } set { d.Image = value; OnChanged(AppearancePropIds.Image); } }
        public Image ImageBackground { get { return d.ImageBackground; } set { d.ImageBackground = value; OnChanged(AppearancePropIds.ImageBackground); } }
        public HAlign ImageHAlign { get { return d.ImageHAlign; } set { d.ImageHAlign = value; OnChanged(AppearancePropIds.ImageHAlign); } }
        public VAlign ImageVAlign { get { return d.ImageVAlign; } set { d.ImageVAlign = value; OnChanged(AppearancePropIds.ImageVAlign); } }
        public HAlign TextHAlign { get { return d.TextHAlign; } set { d.TextHAlign = value; OnChanged(AppearancePropIds.TextHAlign); } }
        public VAlign TextVAlign { get { return d.TextVAlign; } set { d.TextVAlign = value; OnChanged(AppearancePropIds.TextVAlign); } }
        public int AlphaLevel { get { return alphaLevel; } set { alphaLevel = value; OnChanged(AppearancePropIds.AlphaLevel); } }
        public Alpha BackColorAlpha { get { return backColorAlpha; } set { backColorAlpha = value; OnChanged(AppearancePropIds.BackColorAlpha); } }
        public Alpha ThemedElementAlpha { get { return themedElementAlpha; } set { themedElementAlpha = value; OnChanged(AppearancePropIds.ThemedElementAlpha); } }
        public Alpha ForegroundAlpha { get { return foregroundAlpha; } set { foregroundAlpha = value; OnChanged(AppearancePropIds.ForegroundAlpha); } }
        public FontData FontData { get { return fontData; } }
        public void MergeData(ref AppearanceData data, ref AppearancePropFlags requested) { AppearanceData.Merge(ref data, ref d, ref requested); }
        public bool HasPropertyBeenSet(AppearancePropFlags prop) { return d.HasPropertyBeenSet(prop); }
        public bool ShouldSerialize() { return d.HasPropertyBeenSet(AppearancePropFlags.AllRender); }
        public void Reset() { d = new AppearanceData(); fontData.Reset(); d.FontData = fontData; OnChanged(AppearancePropIds.BackColor); }
    }

    public class Appearance : AppearanceBase
    {
        public Appearance() { }
        public Appearance(string key) { Key = key; }
        public string Key { get; set; }
    }

    /// <summary>Holds an appearance created on first use.</summary>
    public class AppearanceHolder : SubObjectBase
    {
        private AppearanceBase appearance;
        public AppearanceBase Appearance
        {
            get
            {
                if (appearance == null) { appearance = new Appearance(); appearance.SubObjectPropChanged += Relay; }
                return appearance;
            }
            set
            {
                if (appearance != null) appearance.SubObjectPropChanged -= Relay;
                appearance = value;
                if (appearance != null) appearance.SubObjectPropChanged += Relay;
                NotifyPropChange(AppearancePropIds.BackColor);
            }
        }
        public bool HasAppearance { get { return appearance != null; } }
        /// <summary>The held appearance itself (null when none was made).</summary>
        public AppearanceBase RootAppearance { get { return appearance; } }
        public bool ShouldSerialize() { return appearance != null && appearance.ShouldSerialize(); }
        public void Reset() { if (appearance != null) appearance.Reset(); }
        private void Relay(PropChangeInfo info) { NotifyPropChange(info.PropId ?? AppearancePropIds.BackColor, info); }
    }
}
