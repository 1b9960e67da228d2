// Stand-in for DevExpress Utils: appearance, text options, format info (plain settings objects that controls apply to WinForms).
using System;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace DevExpress.Utils
{
    public enum DefaultBoolean { True, False, Default }
    public enum HorzAlignment { Default, Near, Center, Far }
    public enum VertAlignment { Default, Top, Center, Bottom }
    public enum WordWrap { Default, Wrap, NoWrap }
    public enum Trimming { Default, None, Character, Word, EllipsisCharacter, EllipsisWord, EllipsisPath }
    public enum FormatType { None, Numeric, DateTime, Custom }
    public enum Locations { Default, Left, Top, Right, Bottom }
    public enum EditorShowMode { Default, MouseDown, MouseUp, Click, MouseDownFocused }
    public enum ToolTipIconType { None, Application, Asterisk, Error, Exclamation, Hand, Information, Question, Warning, WindLogo }

    public class AppearanceOptions
    {
        public bool UseBackColor { get; set; }
        public bool UseForeColor { get; set; }
        public bool UseFont { get; set; }
        public bool UseBorderColor { get; set; }
        public bool UseTextOptions { get; set; }
    }

    public class TextOptions
    {
        public HorzAlignment HAlignment { get; set; }
        public VertAlignment VAlignment { get; set; }
        public WordWrap WordWrap { get; set; }
        public Trimming Trimming { get; set; }

        /// <summary>
        /// Trimming is ignored here, while DevExpress also applies it to the StringFormat.
        /// </summary>
        public StringFormat GetStringFormat()
        {
            var f = new StringFormat();
            f.Alignment = HAlignment == HorzAlignment.Center ? StringAlignment.Center : HAlignment == HorzAlignment.Far ? StringAlignment.Far : StringAlignment.Near;
            f.LineAlignment = VAlignment == VertAlignment.Top ? StringAlignment.Near : VAlignment == VertAlignment.Bottom ? StringAlignment.Far : StringAlignment.Center;
            if (WordWrap == WordWrap.NoWrap) f.FormatFlags |= StringFormatFlags.NoWrap;
            return f;
        }
        public ContentAlignment ToContentAlignment()
        {
            int h = HAlignment == HorzAlignment.Center ? 1 : HAlignment == HorzAlignment.Far ? 2 : 0;
            int v = VAlignment == VertAlignment.Center ? 1 : VAlignment == VertAlignment.Bottom ? 2 : 0;
            return (ContentAlignment)(1 << (v * 4 + h));
        }
    }

    [TypeConverter(typeof(ExpandableObjectConverter))]
    public class AppearanceObject : IDisposable
    {
        Color backColor = Color.Empty, backColor2 = Color.Empty, foreColor = Color.Empty, borderColor = Color.Empty;
        Font font;
        public event EventHandler Changed;
        public AppearanceObject() { Options = new AppearanceOptions(); TextOptions = new TextOptions(); }
        public AppearanceObject(string name) : this() { Name = name; }
        public string Name { get; set; }
        public AppearanceOptions Options { get; private set; }
        public TextOptions TextOptions { get; private set; }
        public Color BackColor { get { return backColor; } set { backColor = value; Options.UseBackColor = true; OnChanged(); } }
        public Color BackColor2 { get { return backColor2; } set { backColor2 = value; OnChanged(); } }
        public Color ForeColor { get { return foreColor; } set { foreColor = value; Options.UseForeColor = true; OnChanged(); } }
        public Color BorderColor { get { return borderColor; } set { borderColor = value; Options.UseBorderColor = true; OnChanged(); } }
        public Font Font { get { return font; } set { font = value; Options.UseFont = value != null; OnChanged(); } }
        public Image Image { get; set; }
        public LinearGradientMode GradientMode { get; set; }
        public HorzAlignment HAlignment { get { return TextOptions.HAlignment; } }

        public void Reset() { backColor = backColor2 = foreColor = borderColor = Color.Empty; font = null; Options = new AppearanceOptions(); OnChanged(); }
        /// <summary>
        /// Copies neither Trimming, UseBorderColor nor UseTextOptions, while DevExpress Assign
        /// copies all appearance settings and options.
        /// </summary>
        public void Assign(AppearanceObject source)
        {
            if (source == null) return;
            backColor = source.backColor; backColor2 = source.backColor2; foreColor = source.foreColor; borderColor = source.borderColor;
            font = source.font; Image = source.Image; GradientMode = source.GradientMode;
            Options.UseBackColor = source.Options.UseBackColor; Options.UseForeColor = source.Options.UseForeColor; Options.UseFont = source.Options.UseFont;
            TextOptions.HAlignment = source.TextOptions.HAlignment; TextOptions.VAlignment = source.TextOptions.VAlignment; TextOptions.WordWrap = source.TextOptions.WordWrap;
            OnChanged();
        }
        public Font GetFont() { return font ?? System.Windows.Forms.Control.DefaultFont; }
        public Brush GetBackBrush() { return new SolidBrush(backColor.IsEmpty ? SystemColors.Window : backColor); }
        public Brush GetForeBrush() { return new SolidBrush(foreColor.IsEmpty ? SystemColors.WindowText : foreColor); }
        /// <summary>
        /// Ignores TextOptions, unlike DevExpress, where DrawString without a StringFormat lays the
        /// text out by the appearance's TextOptions.
        /// </summary>
        public void DrawString(GraphicsCache cache, string text, Rectangle bounds)
        {
            using (var b = GetForeBrush()) cache.Graphics.DrawString(text, GetFont(), b, bounds);
        }
        public void DrawString(GraphicsCache cache, string text, Rectangle bounds, StringFormat format)
        {
            using (var b = GetForeBrush()) cache.Graphics.DrawString(text, GetFont(), b, bounds, format);
        }
        public void DrawString(GraphicsCache cache, string text, Rectangle bounds, Brush foreBrush)
        {
            cache.Graphics.DrawString(text, GetFont(), foreBrush, bounds, TextOptions.GetStringFormat());
        }
        /// <summary>
        /// Fills with BackColor only, while DevExpress paints a gradient to BackColor2 by
        /// GradientMode when BackColor2 is set.
        /// </summary>
        public void FillRectangle(GraphicsCache cache, Rectangle bounds)
        {
            using (var b = GetBackBrush()) cache.Graphics.FillRectangle(b, bounds);
        }
        protected void OnChanged() { var h = Changed; if (h != null) h(this, EventArgs.Empty); }

        /// <summary>Applies the used settings to a WinForms control.</summary>
        public void ApplyTo(System.Windows.Forms.Control c)
        {
            if (c == null) return;
            if (!backColor.IsEmpty) c.BackColor = backColor.A < 255 && !(c is System.Windows.Forms.Form) ? Color.FromArgb(255, backColor) : backColor;
            if (!foreColor.IsEmpty) c.ForeColor = foreColor;
            if (font != null) c.Font = font;
        }
        public void Dispose() { }
    }

    public class AppearanceObjectEx : AppearanceObject { }
    public class SerializableAppearanceObject : AppearanceObject { }

    public class AppearanceDefault
    {
        public AppearanceDefault() { }
        public AppearanceDefault(Color foreColor, Color backColor) { ForeColor = foreColor; BackColor = backColor; }
        public Color ForeColor { get; set; }
        public Color BackColor { get; set; }
        public Font Font { get; set; }
    }

    public class GraphicsCache : IDisposable
    {
        public GraphicsCache(Graphics g) { Graphics = g; }
        public GraphicsCache(System.Windows.Forms.PaintEventArgs e) { Graphics = e.Graphics; }
        public Graphics Graphics { get; private set; }
        public void FillRectangle(Brush b, Rectangle r) { Graphics.FillRectangle(b, r); }
        public void Dispose() { }
    }

    [TypeConverter(typeof(ExpandableObjectConverter))]
    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; }
        public IFormatProvider Format { get; set; }
        /// <summary>
        /// FormatType is not read here, so any non-empty FormatString is applied, whereas
        /// DevExpress applies it only for a FormatType other than None.
        /// </summary>
        public string GetDisplayText(object value)
        {
            if (value == null || value is DBNull) return "";
            if (!string.IsNullOrEmpty(FormatString))
            {
                var f = value as IFormattable;
                try
                {
                    if (f != null) return FormatString.Contains("{") ? string.Format(FormatString, value) : f.ToString(FormatString, null);
                    if (FormatString.Contains("{")) return string.Format(FormatString, value);
                }
                catch (FormatException) { }
            }
            return Convert.ToString(value);
        }
    }

    public class KeyShortcut
    {
        public KeyShortcut(System.Windows.Forms.Keys key) { Key = key; }
        public System.Windows.Forms.Keys Key { get; private set; }
        public static readonly KeyShortcut Empty = new KeyShortcut(System.Windows.Forms.Keys.None);
        /// <summary>
        /// Gives the enum's name, such as "S, Control", while DevExpress shows shortcut text such
        /// as "Ctrl+S".
        /// </summary>
        public override string ToString() { return Key == System.Windows.Forms.Keys.None ? "" : Key.ToString(); }
    }
}
