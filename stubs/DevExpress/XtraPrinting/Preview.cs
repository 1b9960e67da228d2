// Stand-in for DevExpress XtraPrinting preview: PrintControl shows a PrintingSystem's pages in a WinForms
// PrintPreviewControl with a small tool strip (print, page setup, export, zoom, pages); PrintPreviewFormEx is
// the preview window the report forms inherit; the localizer only hands back captions.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraPrinting.Control
{
    public class PrintControl : UserControl
    {
        readonly PrintPreviewControl preview = new PrintPreviewControl { Dock = DockStyle.Fill, AutoZoom = false, Zoom = 1.0, UseAntiAlias = true };
        readonly ToolStrip tools = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden };
        readonly ToolStripLabel pageLabel = new ToolStripLabel();
        PrintingSystem ps;

        public PrintControl()
        {
            Controls.Add(preview);
            Controls.Add(tools);
            tools.Items.Add(new ToolStripButton("Print", null, (s, e) => ps?.PrintDlg()));
            tools.Items.Add(new ToolStripButton("Page setup", null, (s, e) => ps?.ExecCommand(PrintingSystemCommand.PageSetup, null)));
            tools.Items.Add(new ToolStripButton("Export", null, (s, e) => Export()));
            tools.Items.Add(new ToolStripSeparator());
            tools.Items.Add(new ToolStripButton("-", null, (s, e) => Zoom = Math.Max(0.1f, Zoom / 1.25f)));
            tools.Items.Add(new ToolStripButton("+", null, (s, e) => Zoom = Math.Min(5f, Zoom * 1.25f)));
            tools.Items.Add(new ToolStripSeparator());
            tools.Items.Add(new ToolStripButton("<", null, (s, e) => { if (preview.StartPage > 0) preview.StartPage--; ShowPage(); }));
            tools.Items.Add(pageLabel);
            tools.Items.Add(new ToolStripButton(">", null, (s, e) => { if (ps != null && preview.StartPage < ps.Pages.Count - 1) preview.StartPage++; ShowPage(); }));
        }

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

        void DocumentChanged(object sender, EventArgs e)
        {
            preview.Document = ps?.Pages.Count > 0 ? ps.Document : null;
            preview.StartPage = 0;
            preview.InvalidatePreview();
            ShowPage();
        }

        void ShowPage() => pageLabel.Text = ps == null ? "" : (preview.StartPage + 1) + " / " + ps.Pages.Count;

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

        public float Zoom { get => (float)preview.Zoom; set => preview.Zoom = value <= 0 ? 1 : value; }
        public bool IsMetric { get; set; }
        public int SelectedPageIndex { get => preview.StartPage; set => preview.StartPage = value; }
        public ToolStrip ToolStrip => tools;
    }
}

namespace DevExpress.XtraPrinting.Preview
{
    /// <summary>The bar manager of a preview window; its main menu is an empty bar the forms hide.</summary>
    public class PrintBarManager : DevExpress.XtraBars.BarManager
    {
        public PrintBarManager() { var menu = new DevExpress.XtraBars.Bar(this, "Main Menu"); MainMenu = menu; }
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
    public enum PreviewStringId { None = 0 }

    /// <summary>Gives the preview's captions; the program overrides GetLocalizedString for its language.</summary>
    public class PreviewLocalizer : DevExpress.Utils.Localization.XtraLocalizer<PreviewStringId>
    {
    }

    public class PreviewResLocalizer : PreviewLocalizer
    {
        public override string GetLocalizedString(PreviewStringId id) => base.GetLocalizedString(id);
    }
}
