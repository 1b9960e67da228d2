// Stand-in for DevExpress XtraPrinting: PrintingSystem keeps a built document as pages of plain drawn items
// (text, picture, line, frame in hundredths of an inch), prints them through a PrintDocument, shows them in a
// print preview and writes them out as text or images; PrintableComponentLink builds such pages from a grid or chart.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using DevExpress.XtraPrinting.Drawing;

namespace DevExpress.XtraPrinting
{
    /// <summary>A component that can hand its content to a PrintableComponentLink as rows of text (first row: captions).</summary>
    public interface IPrintable
    {
        IList<string[]> GetPrintRows();
    }

    /// <summary>One thing drawn on a page: text in a frame, a picture, or a line.</summary>
    public class PrintItem
    {
        public RectangleF Bounds;
        public string Text;
        public Font Font;
        public Color ForeColor = Color.Black, BackColor = Color.Transparent, BorderColor = Color.Black;
        public BorderSide Borders;
        public float BorderWidth = 1f;
        public TextAlignment Alignment = TextAlignment.TopLeft;
        public bool WordWrap = true;
        public PaddingInfo Padding;
        public Image Image;
        public ImageViewMode ImageMode = ImageViewMode.Clip;
        public bool IsLine;
        public float LineWidth = 1f;
    }

    public class DocumentPage
    {
        public List<PrintItem> Items { get; } = new List<PrintItem>();
    }

    public class PrintingSystem : Component, ISupportInitialize
    {
        readonly Dictionary<PrintingSystemCommand, CommandVisibility> commands = new Dictionary<PrintingSystemCommand, CommandVisibility>();
        PrintDocument document;
        int printIndex;

        public PrintingSystem() { }
        public PrintingSystem(IContainer container) : this() { container?.Add(this); }

        public List<DocumentPage> Pages { get; } = new List<DocumentPage>();
        /// <summary>Page size in hundredths of an inch (A4 portrait by default).</summary>
        public Size PageSize { get; set; } = new Size(827, 1169);
        public Margins Margins { get; set; } = new Margins(100, 100, 100, 100);
        public bool Landscape { get; set; }
        public bool ShowMarginsWarning { get; set; } = true;
        public PrintingSystemCommand ExportDefault { get; set; } = PrintingSystemCommand.ExportPdf;
        public Watermark Watermark { get; } = new Watermark();
        public ArrayList Links { get; } = new ArrayList();
        public event PrintDocumentEventHandler StartPrint;
        /// <summary>Raised when the document has been (re)built, so previews refresh.</summary>
        public event EventHandler DocumentChanged;

        public void BeginInit() { }
        public void EndInit() { }

        public void SetCommandVisibility(PrintingSystemCommand command, CommandVisibility visibility) { commands[command] = visibility; }

        public void ExecCommand(PrintingSystemCommand command, object[] args)
        {
            switch (command)
            {
                case PrintingSystemCommand.Print: PrintDlg(); break;
                case PrintingSystemCommand.PrintDirect: Print(); break;
                case PrintingSystemCommand.PageSetup: using (var d = new PageSetupDialog { Document = Document }) d.ShowDialog(); break;
            }
        }

        public void ClearContent() { Pages.Clear(); }

        public void OnDocumentChanged()
        {
            document = null;
            DocumentChanged?.Invoke(this, EventArgs.Empty);
        }

        /// <summary>The pages as a PrintDocument; each PrintPage draws the next page.</summary>
        public PrintDocument Document
        {
            get
            {
                if (document != null) return document;
                var doc = new PrintDocument();
                doc.DefaultPageSettings.Landscape = Landscape;
                doc.DefaultPageSettings.Margins = new Margins(0, 0, 0, 0);
                doc.BeginPrint += (s, e) => { printIndex = 0; StartPrint?.Invoke(this, new PrintDocumentEventArgs(doc)); };
                doc.PrintPage += (s, e) =>
                {
                    e.Graphics.PageUnit = GraphicsUnit.Display;
                    var hard = new PointF(e.PageSettings.HardMarginX, e.PageSettings.HardMarginY);
                    e.Graphics.TranslateTransform(-hard.X, -hard.Y);
                    if (printIndex < Pages.Count) DrawPage(e.Graphics, Pages[printIndex]);
                    printIndex++;
                    e.HasMorePages = printIndex < Pages.Count;
                };
                return document = doc;
            }
        }

        public void DrawPage(Graphics g, DocumentPage page)
        {
            DrawWatermark(g);
            foreach (var item in page.Items) DrawItem(g, item);
        }

        void DrawWatermark(Graphics g)
        {
            var area = new RectangleF(0, 0, PageSize.Width, PageSize.Height);
            if (Watermark.Image != null)
            {
                var alpha = Math.Max(0f, Math.Min(1f, 1f - Watermark.ImageTransparency / 255f));
                var cm = new ColorMatrix { Matrix33 = alpha };
                using (var ia = new ImageAttributes())
                {
                    ia.SetColorMatrix(cm);
                    var dest = Watermark.ImageViewMode == ImageViewMode.Stretch ? area
                        : new RectangleF((area.Width - Watermark.Image.Width) / 2, (area.Height - Watermark.Image.Height) / 2, Watermark.Image.Width, Watermark.Image.Height);
                    g.DrawImage(Watermark.Image, Rectangle.Round(dest), 0, 0, Watermark.Image.Width, Watermark.Image.Height, GraphicsUnit.Pixel, ia);
                }
            }
            if (!string.IsNullOrEmpty(Watermark.Text))
                using (var b = new SolidBrush(Watermark.ForeColor))
                using (var sf = new StringFormat { Alignment = StringAlignment.Center, LineAlignment = StringAlignment.Center })
                    g.DrawString(Watermark.Text, Watermark.Font, b, area, sf);
        }

        public static void DrawItem(Graphics g, PrintItem it)
        {
            var r = it.Bounds;
            if (it.IsLine)
            {
                using (var p = new Pen(it.ForeColor, it.LineWidth))
                    if (r.Width >= r.Height) g.DrawLine(p, r.Left, r.Top + r.Height / 2, r.Right, r.Top + r.Height / 2);
                    else g.DrawLine(p, r.Left + r.Width / 2, r.Top, r.Left + r.Width / 2, r.Bottom);
                return;
            }
            if (it.BackColor.A > 0 && it.BackColor != Color.Transparent)
                using (var b = new SolidBrush(it.BackColor)) g.FillRectangle(b, r);
            if (it.Image != null)
            {
                if (it.ImageMode == ImageViewMode.Clip)
                {
                    var st = g.Save();
                    g.SetClip(r);
                    g.DrawImage(it.Image, r.X, r.Y, it.Image.Width * 100f / Math.Max(1f, it.Image.HorizontalResolution), it.Image.Height * 100f / Math.Max(1f, it.Image.VerticalResolution));
                    g.Restore(st);
                }
                else if (it.ImageMode == ImageViewMode.Zoom)
                {
                    float k = Math.Min(r.Width / it.Image.Width, r.Height / it.Image.Height);
                    float w = it.Image.Width * k, h = it.Image.Height * k;
                    g.DrawImage(it.Image, r.X + (r.Width - w) / 2, r.Y + (r.Height - h) / 2, w, h);
                }
                else g.DrawImage(it.Image, r);
            }
            if (!string.IsNullOrEmpty(it.Text))
            {
                var tr = new RectangleF(r.X + it.Padding.Left, r.Y + it.Padding.Top, Math.Max(1, r.Width - it.Padding.Left - it.Padding.Right), Math.Max(1, r.Height - it.Padding.Top - it.Padding.Bottom));
                using (var b = new SolidBrush(it.ForeColor))
                using (var sf = MakeFormat(it.Alignment, it.WordWrap))
                    g.DrawString(it.Text, it.Font ?? System.Windows.Forms.Control.DefaultFont, b, tr, sf);
            }
            if (it.Borders != BorderSide.None)
                using (var p = new Pen(it.BorderColor, Math.Max(1f, it.BorderWidth)))
                {
                    if ((it.Borders & BorderSide.Left) != 0) g.DrawLine(p, r.Left, r.Top, r.Left, r.Bottom);
                    if ((it.Borders & BorderSide.Top) != 0) g.DrawLine(p, r.Left, r.Top, r.Right, r.Top);
                    if ((it.Borders & BorderSide.Right) != 0) g.DrawLine(p, r.Right, r.Top, r.Right, r.Bottom);
                    if ((it.Borders & BorderSide.Bottom) != 0) g.DrawLine(p, r.Left, r.Bottom, r.Right, r.Bottom);
                }
        }

        public static StringFormat MakeFormat(TextAlignment a, bool wrap)
        {
            var sf = new StringFormat();
            if (!wrap) sf.FormatFlags |= StringFormatFlags.NoWrap;
            string n = a.ToString();
            sf.Alignment = n.EndsWith("Center") ? StringAlignment.Center : n.EndsWith("Right") ? StringAlignment.Far : StringAlignment.Near;
            sf.LineAlignment = n.StartsWith("Middle") ? StringAlignment.Center : n.StartsWith("Bottom") ? StringAlignment.Far : StringAlignment.Near;
            return sf;
        }

        // ---- output ----
        public void Print() { Document.Print(); }
        public void Print(string printerName) { if (!string.IsNullOrEmpty(printerName)) Document.PrinterSettings.PrinterName = printerName; Document.Print(); }
        public DialogResult PrintDlg()
        {
            using (var d = new PrintDialog { Document = Document, UseEXDialog = true })
            {
                var r = d.ShowDialog();
                if (r == DialogResult.OK) Document.Print();
                return r;
            }
        }

        public void ShowPreview() { PreviewDialog().Show(); }
        public DialogResult ShowPreviewDialog() { using (var d = PreviewDialog()) return d.ShowDialog(); }
        Preview.PrintPreviewFormEx PreviewDialog() => new Preview.PrintPreviewFormEx { PrintingSystem = this };

        /// <summary>All the text of the document, page by page, one line per row of items.</summary>
        public string GetText(string separator)
        {
            var sb = new StringBuilder();
            foreach (var page in Pages)
            {
                foreach (var line in page.Items.Where(i => !string.IsNullOrEmpty(i.Text)).GroupBy(i => (int)Math.Round(i.Bounds.Top)).OrderBy(g => g.Key))
                    sb.AppendLine(string.Join(separator, line.OrderBy(i => i.Bounds.Left).Select(i => i.Text.Replace("\r", " ").Replace("\n", " "))));
                sb.AppendLine();
            }
            return sb.ToString();
        }

        public void ExportToText(string path) => File.WriteAllText(path, GetText("\t"), Encoding.UTF8);
        public void ExportToCsv(string path) => File.WriteAllText(path, GetText(";"), Encoding.UTF8);
        public void ExportToHtml(string path) => ExportToMht(path);
        public void ExportToMht(string path)
        {
            var body = System.Net.WebUtility.HtmlEncode(GetText("\t"));
            File.WriteAllText(path, "<html><head><meta charset=\"utf-8\"></head><body><pre>" + body + "</pre></body></html>", Encoding.UTF8);
        }

        public Bitmap RenderPage(int index, int dpi)
        {
            var bmp = new Bitmap(Math.Max(1, PageSize.Width * dpi / 100), Math.Max(1, PageSize.Height * dpi / 100));
            bmp.SetResolution(100, 100);
            using (var g = Graphics.FromImage(bmp))
            {
                g.Clear(Color.White);
                g.ScaleTransform(dpi / 100f, dpi / 100f);
                DrawPage(g, Pages[index]);
            }
            bmp.SetResolution(dpi, dpi);
            return bmp;
        }

        public void ExportToImage(Stream stream, ImageExportOptions options)
        {
            options = options ?? new ImageExportOptions();
            if (Pages.Count == 0) return;
            var pages = Enumerable.Range(0, Pages.Count).Select(i => RenderPage(i, options.Resolution)).ToList();
            var all = pages[0];
            if (pages.Count > 1 && options.ExportMode != ImageExportMode.SingleFile)
            {
                all = new Bitmap(pages[0].Width, pages.Sum(p => p.Height));
                using (var g = Graphics.FromImage(all)) { int y = 0; foreach (var p in pages) { g.DrawImageUnscaled(p, 0, y); y += p.Height; } }
            }
            all.Save(stream, options.Format ?? ImageFormat.Png);
        }
        public void ExportToImage(string path, ImageExportOptions options) { using (var f = File.Create(path)) ExportToImage(f, options); }
    }

    /// <summary>Prints a component (a grid through IPrintable, any other control as its picture) onto a PrintingSystem.</summary>
    public class PrintableComponentLink : Component
    {
        PrintingSystem ps;
        public PrintableComponentLink() { }
        public PrintableComponentLink(IContainer container) : this() { container?.Add(this); }

        public IComponent Component { get; set; }
        public DevExpress.Utils.ImageCollection ImageCollection { get; } = new DevExpress.Utils.ImageCollection();
        public bool Landscape { get; set; }
        public PaperKind PaperKind { get; set; } = PaperKind.A4;
        public Margins Margins { get; set; } = new Margins(100, 100, 100, 100);
        public PrintingSystem PrintingSystem { get => ps ?? (ps = new PrintingSystem()); set => ps = value; }
        public PrintingSystem PrintingSystemBase { get => PrintingSystem; set => PrintingSystem = value; }

        public void CreateDocument() => CreateDocument(PrintingSystem);
        public void CreateDocument(PrintingSystem printingSystem)
        {
            if (printingSystem != null) ps = printingSystem;
            var p = PrintingSystem;
            var size = PaperSize(PaperKind, Landscape);
            p.PageSize = size; p.Landscape = Landscape; p.Margins = Margins;
            p.ClearContent();
            var area = new RectangleF(Margins.Left, Margins.Top, size.Width - Margins.Left - Margins.Right, size.Height - Margins.Top - Margins.Bottom);
            if (Component is IPrintable printable) LayoutRows(p, printable.GetPrintRows(), area);
            else if (Component is System.Windows.Forms.Control c && c.Width > 0 && c.Height > 0)
            {
                var bmp = new Bitmap(c.Width, c.Height);
                c.DrawToBitmap(bmp, new Rectangle(Point.Empty, c.Size));
                var page = new DocumentPage();
                page.Items.Add(new PrintItem { Bounds = area, Image = bmp, ImageMode = ImageViewMode.Zoom });
                p.Pages.Add(page);
            }
            if (p.Pages.Count == 0) p.Pages.Add(new DocumentPage());
            p.OnDocumentChanged();
        }

        static void LayoutRows(PrintingSystem p, IList<string[]> rows, RectangleF area)
        {
            if (rows == null || rows.Count == 0) return;
            var font = new Font("Arial", 8f);
            var bold = new Font(font, FontStyle.Bold);
            int cols = rows.Max(r => r.Length);
            float colW = area.Width / Math.Max(1, cols), rowH = 18f;
            DocumentPage page = null; float y = 0;
            for (int i = 1; i <= rows.Count; i++)
            {
                if (page == null || y + rowH > area.Bottom)
                {
                    page = new DocumentPage(); p.Pages.Add(page); y = area.Top;
                    AddRow(page, rows[0], area.Left, y, colW, rowH, bold); y += rowH;
                }
                if (i < rows.Count) { AddRow(page, rows[i], area.Left, y, colW, rowH, font); y += rowH; }
            }
        }

        static void AddRow(DocumentPage page, string[] cells, float x, float y, float w, float h, Font f)
        {
            for (int c = 0; c < cells.Length; c++)
                page.Items.Add(new PrintItem { Bounds = new RectangleF(x + c * w, y, w, h), Text = cells[c] ?? "", Font = f, Borders = BorderSide.All, BorderColor = Color.Gray, Padding = new PaddingInfo(2, 2, 1, 1, 100f), WordWrap = false, Alignment = TextAlignment.MiddleLeft });
        }

        public void ShowRibbonPreview(object lookAndFeel) => PrintingSystem.ShowPreview();

        /// <summary>Paper size in hundredths of an inch.</summary>
        public static Size PaperSize(PaperKind kind, bool landscape)
        {
            Size s;
            switch (kind)
            {
                case PaperKind.A5: s = new Size(583, 827); break;
                case PaperKind.A3: s = new Size(1169, 1654); break;
                case PaperKind.Letter: s = new Size(850, 1100); break;
                case PaperKind.Legal: s = new Size(850, 1400); break;
                default: s = new Size(827, 1169); break;
            }
            return landscape ? new Size(s.Height, s.Width) : s;
        }
    }
}
