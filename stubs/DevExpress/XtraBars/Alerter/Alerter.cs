// Stand-in for DevExpress XtraBars.Alerter: an alert control that shows a small window with a caption, text, image and check buttons in a corner of the screen.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Alerter
{
    public enum AlertFormLocation { TopLeft, TopRight, BottomLeft, BottomRight }
    public enum AlertButtonStyle { Button, CheckButton }

    public class AlertInfo
    {
        public AlertInfo(string caption, string text) { Caption = caption; Text = text; }
        public string Caption { get; set; }
        public string Text { get; set; }
        public Image Image { get; set; }
        public object Tag { get; set; }
    }

    public class AlertButton
    {
        public string Name { get; set; }
        public string Hint { get; set; }
        public Image Image { get; set; }
        public AlertButtonStyle Style { get; set; }
        public bool Down { get; set; }
    }

    public class AlertFormEventArgs : EventArgs
    {
        public AlertFormEventArgs(AlertForm form) { AlertForm = form; }
        public AlertForm AlertForm { get; private set; }
    }
    public class AlertClickEventArgs : AlertFormEventArgs
    {
        public AlertClickEventArgs(AlertForm form) : base(form) { }
        public AlertInfo Info { get { return AlertForm.Info; } }
    }
    public class AlertButtonDownChangedEventArgs : AlertFormEventArgs
    {
        public AlertButtonDownChangedEventArgs(AlertForm form, AlertButton button) : base(form) { Button = button; }
        public AlertButton Button { get; private set; }
    }
    public delegate void AlertFormEventHandler(object sender, AlertFormEventArgs e);
    public delegate void AlertClickEventHandler(object sender, AlertClickEventArgs e);
    public delegate void AlertButtonDownChangedEventHandler(object sender, AlertButtonDownChangedEventArgs e);

    public class AlertControl : Component
    {
        public bool AutoHeight { get; set; }
        public AlertFormLocation FormLocation { get; set; } = AlertFormLocation.BottomRight;
        /// <summary>Milliseconds the window stays open; 0 keeps it until closed.</summary>
        public int AutoFormDelay { get; set; } = 7000;
        public List<AlertButton> Buttons { get; } = new List<AlertButton>();
        public event AlertButtonDownChangedEventHandler ButtonDownChanged;
        public event AlertClickEventHandler AlertClick;
        public event AlertFormEventHandler BeforeFormShow;

        public void Show(Form owner, AlertInfo info)
        {
            var form = new AlertForm(this, info);
            var h = BeforeFormShow; if (h != null) h(this, new AlertFormEventArgs(form));
            var area = (owner != null ? Screen.FromControl(owner) : Screen.PrimaryScreen).WorkingArea;
            bool left = FormLocation == AlertFormLocation.TopLeft || FormLocation == AlertFormLocation.BottomLeft;
            bool top = FormLocation == AlertFormLocation.TopLeft || FormLocation == AlertFormLocation.TopRight;
            // Every window goes to the same corner spot, so alerts shown together overlap, while
            // DevExpress stacks them.
            form.Location = new Point(left ? area.Left : area.Right - form.Width, top ? area.Top : area.Bottom - form.Height);
            if (AutoFormDelay > 0)
            {
                var t = new Timer { Interval = AutoFormDelay };
                t.Tick += (s, e) => { t.Dispose(); if (!form.IsDisposed) form.Close(); };
                t.Start();
            }
            form.Show();
        }
        internal void RaiseClick(AlertForm form) { var h = AlertClick; if (h != null) h(this, new AlertClickEventArgs(form)); }
        internal void RaiseButtonDownChanged(AlertForm form, AlertButton b) { var h = ButtonDownChanged; if (h != null) h(this, new AlertButtonDownChangedEventArgs(form, b)); }
    }

    /// <summary>The alert window: the image, the caption in bold, the text (clicking it raises AlertClick) and the control's buttons.</summary>
    public class AlertForm : Form
    {
        public AlertForm(AlertControl control, AlertInfo info)
        {
            Info = info;
            FormBorderStyle = FormBorderStyle.FixedToolWindow; ShowInTaskbar = false; TopMost = true;
            StartPosition = FormStartPosition.Manual; Text = info.Caption; Width = 350;
            var tools = new FlowLayoutPanel { Dock = DockStyle.Top, FlowDirection = FlowDirection.RightToLeft, AutoSize = true };
            var tips = new ToolTip();
            // Only the control's custom buttons appear, while DevExpress also adds its built-in
            // close and pin buttons.
            foreach (var btn in control.Buttons)
            {
                var cb = new CheckBox { Appearance = Appearance.Button, Image = btn.Image, Text = btn.Image == null ? btn.Hint : "", AutoSize = true, Checked = btn.Down };
                tips.SetToolTip(cb, btn.Hint);
                // A plain button's click raises ButtonDownChanged here with no change of Down,
                // while DevExpress raises ButtonClick for plain buttons and ButtonDownChanged only
                // for check buttons.
                if (btn.Style == AlertButtonStyle.CheckButton) cb.CheckedChanged += (s, e) => { btn.Down = cb.Checked; control.RaiseButtonDownChanged(this, btn); };
                else { cb.AutoCheck = false; cb.Click += (s, e) => control.RaiseButtonDownChanged(this, btn); }
                tools.Controls.Add(cb);
            }
            var pic = new PictureBox { Dock = DockStyle.Left, Image = info.Image, Width = info.Image != null ? info.Image.Width + 8 : 0, SizeMode = PictureBoxSizeMode.CenterImage };
            var caption = new Label { Dock = DockStyle.Top, Text = info.Caption, AutoSize = false, Height = 20 };
            caption.Font = new Font(caption.Font, FontStyle.Bold);
            var text = new Label { Dock = DockStyle.Fill, Text = info.Text, Cursor = Cursors.Hand };
            text.Click += (s, e) => control.RaiseClick(this);
            Controls.Add(text); Controls.Add(caption); Controls.Add(pic); Controls.Add(tools);
            int textHeight = TextRenderer.MeasureText(info.Text ?? "", text.Font, new Size(Width - pic.Width - 16, 0), TextFormatFlags.WordBreak).Height;
            ClientSize = new Size(ClientSize.Width, control.AutoHeight ? tools.PreferredSize.Height + caption.Height + textHeight + 8 : 120);
        }
        public AlertInfo Info { get; private set; }
    }
}
