// Stand-in for DevExpress XtraPrinting preview: PrintControl shows a PrintingSystem's pages in a WinForms
// PrintPreviewControl with a small tool strip (print, page setup, export, zoom, pages); PrintPreviewFormEx is
// the preview window the report forms inherit; the localizer only hands back captions.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraPrinting.Control
{
    /// <summary>Shows a PrintingSystem's pages one under the other (drawn here, so no printer is needed), with a small tool strip.</summary>
    public class PrintControl : UserControl
    {
        readonly PageView view = new PageView { Dock = DockStyle.Fill };
        readonly ToolStrip tools = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
        readonly ToolStripLabel pageLabel = new ToolStripLabel();
        PrintingSystem ps;

        public PrintControl()
        {
            Controls.Add(view);
            Controls.Add(tools);
            tools.Items.Add(new ToolStripButton(Caption(Localization.PreviewStringId.Print, "Print"), null, (s, e) => Guard(() => ps?.PrintDlg())));
            tools.Items.Add(new ToolStripButton(Caption(Localization.PreviewStringId.PageSetup, "Page setup"), null, (s, e) => Guard(() => ps?.ExecCommand(PrintingSystemCommand.PageSetup, null))));
            tools.Items.Add(new ToolStripButton(Caption(Localization.PreviewStringId.Export, "Export"), null, (s, e) => Guard(Export)));
            tools.Items.Add(new ToolStripSeparator());
            tools.Items.Add(new ToolStripButton("-", null, (s, e) => Zoom = Math.Max(0.1f, Zoom / 1.25f)));
            tools.Items.Add(new ToolStripButton("+", null, (s, e) => Zoom = Math.Min(5f, Zoom * 1.25f)));
            tools.Items.Add(new ToolStripSeparator());
            tools.Items.Add(new ToolStripButton("<", null, (s, e) => view.GoTo(view.CurrentPage - 1)));
            tools.Items.Add(pageLabel);
            tools.Items.Add(new ToolStripButton(">", null, (s, e) => view.GoTo(view.CurrentPage + 1)));
            view.PageChanged += (s, e) => ShowPage();
        }

        /// <summary>The active localizer's caption for id; the English text where it gives none of its own.</summary>
        static string Caption(Localization.PreviewStringId id, string english)
        {
            string text = Localization.PreviewLocalizer.Active.GetLocalizedString(id);
            return text == id.ToString() ? english : text;
        }

        void Guard(Action a) { try { a(); } catch (Exception ex) { MessageBox.Show(this, ex.Message); } }

        public PrintingSystem PrintingSystem
        {
            get => ps;
            set
            {
                if (ps != null) ps.DocumentChanged -= DocumentChanged;
                ps = value;
                if (ps != null) ps.DocumentChanged += DocumentChanged;
                DocumentChanged(this, EventArgs.Empty);
            }
        }

        void DocumentChanged(object sender, EventArgs e) { view.PrintingSystem = ps; ShowPage(); }
        void ShowPage() => pageLabel.Text = ps == null || ps.Pages.Count == 0 ? "" : (view.CurrentPage + 1) + " / " + ps.Pages.Count;

        void Export()
        {
            if (ps == null) return;
            using (var d = new SaveFileDialog { Filter = "Text (*.txt)|*.txt|CSV (*.csv)|*.csv|HTML (*.html)|*.html|PNG image (*.png)|*.png" })
            {
                if (d.ShowDialog(this) != DialogResult.OK) return;
                switch (d.FilterIndex)
                {
                    case 2: ps.ExportToCsv(d.FileName); break;
                    case 3: ps.ExportToHtml(d.FileName); break;
                    case 4: ps.ExportToImage(d.FileName, new ImageExportOptions { ExportMode = ImageExportMode.SingleFilePageByPage }); break;
                    default: ps.ExportToText(d.FileName); break;
                }
            }
        }

        public float Zoom { get => view.Zoom; set => view.Zoom = value <= 0 ? 1 : value; }
        public bool IsMetric { get; set; }
    }

    /// <summary>Scrolling list of rendered pages.</summary>
    internal class PageView : ScrollableControl
    {
        const int Gap = 12;
        PrintingSystem ps;
        float zoom = 1f;
        readonly System.Collections.Generic.Dictionary<int, Bitmap> cache = new System.Collections.Generic.Dictionary<int, Bitmap>();
        public event EventHandler PageChanged;

        public PageView() { AutoScroll = true; DoubleBuffered = true; BackColor = Color.DimGray; }

        public PrintingSystem PrintingSystem { get => ps; set { ps = value; Reset(); } }
        public float Zoom { get => zoom; set { zoom = value; Reset(); } }
        int Dpi => Math.Max(10, (int)(96 * zoom));
        Size PageSizePx => ps == null ? Size.Empty : new Size(ps.PageSize.Width * Dpi / 100, ps.PageSize.Height * Dpi / 100);
        public int CurrentPage => ps == null || ps.Pages.Count == 0 ? 0 : Math.Min(ps.Pages.Count - 1, -AutoScrollPosition.Y / (PageSizePx.Height + Gap));

        void Reset()
        {
            foreach (var b in cache.Values) b.Dispose();
            cache.Clear();
            var n = ps?.Pages.Count ?? 0;
            AutoScrollMinSize = new Size(PageSizePx.Width + 2 * Gap, n * (PageSizePx.Height + Gap) + Gap);
            Invalidate();
            PageChanged?.Invoke(this, EventArgs.Empty);
        }

        public void GoTo(int page)
        {
            if (ps == null || ps.Pages.Count == 0) return;
            page = Math.Max(0, Math.Min(ps.Pages.Count - 1, page));
            AutoScrollPosition = new Point(-AutoScrollPosition.X, page * (PageSizePx.Height + Gap));
            Invalidate();
            PageChanged?.Invoke(this, EventArgs.Empty);
        }

        protected override void OnScroll(ScrollEventArgs se) { base.OnScroll(se); Invalidate(); PageChanged?.Invoke(this, EventArgs.Empty); }
        protected override void OnMouseWheel(MouseEventArgs e) { base.OnMouseWheel(e); Invalidate(); PageChanged?.Invoke(this, EventArgs.Empty); }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (ps == null) return;
            var size = PageSizePx;
            int x = Math.Max(Gap, (ClientSize.Width - size.Width) / 2) + AutoScrollPosition.X;
            for (int i = 0; i < ps.Pages.Count; i++)
            {
                int y = Gap + i * (size.Height + Gap) + AutoScrollPosition.Y;
                if (y > ClientSize.Height || y + size.Height < 0) continue;
                if (!cache.TryGetValue(i, out var bmp)) cache[i] = bmp = ps.RenderPage(i, Dpi);
                e.Graphics.DrawImage(bmp, new Rectangle(x, y, size.Width, size.Height));
                e.Graphics.DrawRectangle(Pens.Black, x, y, size.Width, size.Height);
            }
        }
    }
}

namespace DevExpress.XtraPrinting.Preview
{
    /// <summary>The bar manager of a preview window; its main menu is an empty bar the forms hide.</summary>
    public class PrintBarManager : DevExpress.XtraBars.BarManager
    {
        public PrintBarManager() { MainMenu = new DevExpress.XtraBars.Bar(this, "Main Menu"); }
        public PrintBarManager(IContainer container) : this() { container?.Add(this); }
        public DevExpress.XtraPrinting.Control.PrintControl PrintControl { get; set; }
    }

    public class PrintBarController : DevExpress.XtraBars.BarAndDockingController, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class PrintPreviewFormEx : DevExpress.XtraEditors.XtraForm
    {
        protected PrintBarController fController;
        protected PrintBarManager fPrintBarManager;
        DevExpress.XtraPrinting.Control.PrintControl printControl;

        public PrintPreviewFormEx()
        {
            fController = new PrintBarController();
            printControl = new DevExpress.XtraPrinting.Control.PrintControl { Dock = DockStyle.Fill, Name = "PrintControl" };
            fPrintBarManager = new PrintBarManager { Form = this, Controller = fController, PrintControl = printControl };
            Controls.Add(printControl);
            Size = new Size(900, 700);
        }

        public DevExpress.XtraPrinting.Control.PrintControl PrintControl { get => printControl; set => printControl = value; }
        public PrintBarManager PrintBarManager => fPrintBarManager;
        public PrintingSystem PrintingSystem { get => printControl.PrintingSystem; set => printControl.PrintingSystem = value; }
    }
}

namespace DevExpress.XtraPrinting.Localization
{
    /// <summary>Ids of the preview's captions (the numbers the program's localizer gives them).</summary>
    public enum PreviewStringId { None = 0, Print = 10, PageSetup = 14, Export = 44 }

    /// <summary>Gives the preview's captions; the program overrides GetLocalizedString for its language.</summary>
    public class PreviewLocalizer : DevExpress.Utils.Localization.XtraLocalizer<PreviewStringId>
    {
    }

    public class PreviewResLocalizer : PreviewLocalizer
    {
        public override string GetLocalizedString(PreviewStringId id) => base.GetLocalizedString(id);
    }
}
