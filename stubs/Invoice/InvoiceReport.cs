// Stand-in for the e-invoicing library "Invoice": the invoice's printout, drawn as plain text lines into a print preview
// that draws its page itself (no printer is needed).
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Printing;
using System.Globalization;
using System.Windows.Forms;

namespace Invoice
{
    public class InvoiceReport
    {
        private CustomerInvoice invoice;
        public void SetCustomerInvoice(CustomerInvoice customerInvoice) { invoice = customerInvoice; }

        /// <summary>The printout's lines: issuer, document, customer, one line per item, totals and notes.</summary>
        public List<string> GetLines()
        {
            var l = new List<string>();
            if (invoice == null) return l;
            TaxPayer i = invoice.Issuer ?? new TaxPayer(), c = invoice.Customer ?? new TaxPayer();
            foreach (string s in new[] { i.Line1, i.Line2, i.Line3, i.Line4, i.Line5 }) if (!string.IsNullOrEmpty(s)) l.Add(s);
            l.Add("");
            l.Add(string.Format("{0} {1} {2}   {3:d}{4}", invoice.DocumentType, invoice.SeriesAbbreviation, invoice.InvoiceSerialNumber, invoice.IssueDate, invoice.Voided ? "   (VOID)" : ""));
            l.Add(string.Format("{0}  {1}  {2}  {3}  {4}", c.FullName, c.Profession, c.Address, c.City, c.Vat));
            l.Add("");
            foreach (InvoiceLine line in invoice.InvoiceItems ?? new List<InvoiceLine>())
                l.Add(string.Format("{0,-40} {1,6:0.##} x {2,10:N2}  {3,5:0.##}%  {4,10:N2}", line.ItemDescription, line.Quantity, line.ItemNetPrice, line.Discount, line.ComputedNetTotal));
            l.Add("");
            l.Add(string.Format("{0,-60} {1,10:N2}", "Net", invoice.NetTotal != 0 ? invoice.NetTotal : invoice.LinesNetTotal));
            l.Add(string.Format("{0,-60} {1,10:N2}", "VAT", invoice.VatTotal));
            l.Add(string.Format("{0,-60} {1,10:N2}", "Total", invoice.GrossTotal != 0 ? invoice.GrossTotal : invoice.LinesNetTotal + invoice.VatTotal));
            l.Add(invoice.PaymentMethodName);
            if (!string.IsNullOrEmpty(invoice.VatExcemptionReason)) l.Add(invoice.VatExcemptionReason);
            if (!string.IsNullOrEmpty(invoice.ReportNotes)) l.Add(invoice.ReportNotes);
            if (invoice.AADE_MARK.HasValue) l.Add("MARK " + invoice.AADE_MARK + "  UID " + invoice.AADE_UID);
            l.Add(invoice.ReportFooterLeftMessage + "    " + invoice.ReportFooterCenterMessage);
            return l;
        }

        /// <summary>The page as the printer would get it, drawn at 100 pixels per inch (US Letter, one-inch margins).</summary>
        internal Bitmap RenderPage()
        {
            var page = new Bitmap(850, 1100);
            page.SetResolution(100, 100);
            using (Graphics g = Graphics.FromImage(page))
            {
                g.Clear(Color.White);
                PrintPage(this, new PrintPageEventArgs(g, new Rectangle(100, 100, 650, 900), new Rectangle(0, 0, 850, 1100), null));
            }
            return page;
        }

        private void PrintPage(object sender, PrintPageEventArgs e)
        {
            float y = e.MarginBounds.Top;
            if (invoice != null && invoice.Logo != null) { e.Graphics.DrawImage(invoice.Logo, e.MarginBounds.Left, y, 120, 60); y += 70; }
            using (var font = new Font(FontFamily.GenericMonospace, 9))
                foreach (string s in GetLines()) { e.Graphics.DrawString(s ?? "", font, Brushes.Black, e.MarginBounds.Left, y); y += font.GetHeight(e.Graphics); }
            if (invoice != null && invoice.AADE_QRURL_BITMAP != null) e.Graphics.DrawImage(invoice.AADE_QRURL_BITMAP, e.MarginBounds.Right - 100, y);
        }
    }

    public class frmReportContainer : Form
    {
        private readonly PictureBox preview = new PictureBox { SizeMode = PictureBoxSizeMode.AutoSize, Name = "Page" };
        private InvoiceReport report;

        public frmReportContainer()
        {
            Width = 800; Height = 900; AutoScroll = true; BackColor = Color.DimGray;
            Controls.Add(preview);
        }

        public void SetReport(InvoiceReport invoiceReport) { report = invoiceReport; }

        public void CreateReport() { if (report != null) preview.Image = report.RenderPage(); }
    }
}
