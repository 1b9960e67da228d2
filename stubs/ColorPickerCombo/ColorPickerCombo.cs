// Stand-in for the ColorPickerCombo control: a drop-down list of named colours, each drawn with a
// swatch, built on a plain WinForms ComboBox; raises SelectedColorChanged when the pick changes.
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace ColorPickerCombo
{
    public class ColorPickerCombo : UserControl
    {
        /// <summary>Which colours are offered; each lists the named (non-system) colours.</summary>
        public enum ColorEnum { KnownColors, Brush, ToKnown }
        public enum FocusStyleEnum { None, Standard, LightBahavior }

        private readonly ComboBox combo = new ComboBox();

        public event EventHandler SelectedColorChanged;

        public ColorPickerCombo()
        {
            combo.Dock = DockStyle.Fill;
            combo.DropDownStyle = ComboBoxStyle.DropDownList;
            combo.DrawMode = DrawMode.OwnerDrawFixed;
            foreach (KnownColor k in Enum.GetValues(typeof(KnownColor)))
            {
                Color c = Color.FromKnownColor(k);
                if (!c.IsSystemColor && c.A == 255) combo.Items.Add(c);
            }
            combo.DrawItem += DrawColorItem;
            combo.SelectedIndexChanged += (s, e) => SelectedColorChanged?.Invoke(this, EventArgs.Empty);
            Controls.Add(combo);
            Height = combo.Height;
        }

        public ColorEnum ColorType { get; set; }
        public FocusStyleEnum FocusStyle { get; set; }

        /// <summary>The picked colour, Color.Empty when none. A colour that is not in the list is added to it.</summary>
        public Color SelectedColor
        {
            get => combo.SelectedItem is Color c ? c : Color.Empty;
            set
            {
                if (value.IsEmpty) { combo.SelectedIndex = -1; return; }
                int i = combo.Items.Cast<Color>().ToList().FindIndex(c => c.ToArgb() == value.ToArgb());
                if (i < 0) i = combo.Items.Add(value);
                combo.SelectedIndex = i;
            }
        }

        private void DrawColorItem(object sender, DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index >= 0)
            {
                Color c = (Color)combo.Items[e.Index];
                var swatch = new Rectangle(e.Bounds.Left + 2, e.Bounds.Top + 2, 24, e.Bounds.Height - 4);
                using (var brush = new SolidBrush(c)) e.Graphics.FillRectangle(brush, swatch);
                e.Graphics.DrawRectangle(Pens.Black, swatch);
                string name = c.IsNamedColor ? c.Name : "#" + c.ToArgb().ToString("X8");
                TextRenderer.DrawText(e.Graphics, name, e.Font, new Point(swatch.Right + 4, e.Bounds.Top + 1), e.ForeColor);
            }
            e.DrawFocusRectangle();
        }
    }
}
