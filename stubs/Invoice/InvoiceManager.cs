// Stand-in for the e-invoicing library "Invoice": the client of the tax authority's service, answered here by a local replacement that keeps each document on this machine.
using System;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Xml.Linq;

namespace Invoice
{
    public class RequestDocTransmissionResult
    {
        public HttpStatusCode StatusCode { get; set; }
        public string StatusDescription { get; set; }
        public string RawResponse { get; set; }
        public string MARK { get; set; }
        public string UID { get; set; }
        public string QrUrl { get; set; }
        public string CancellationMark { get; set; }
    }

    public class InvoiceManager
    {
        public string AADE_UserID { get; set; }
        public string AADE_ApiSubscriptionKey { get; set; }
        public bool SandboxMode { get; set; }

        /// <summary>
        /// The local service's folder for this user: %APPDATA%\InvoiceLocalService\(sandbox|production)\user.
        /// </summary>
        public string ServiceFolder
        {
            get
            {
                string user = string.Concat((AADE_UserID ?? "").Split(Path.GetInvalidFileNameChars()));
                return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData),
                    "InvoiceLocalService", SandboxMode ? "sandbox" : "production", user);
            }
        }

        private RequestDocTransmissionResult Answer(HttpStatusCode code, string description, XElement body)
        {
            return new RequestDocTransmissionResult { StatusCode = code, StatusDescription = description, RawResponse = body.ToString() };
        }

        private RequestDocTransmissionResult CheckCredentials()
        {
            if (string.IsNullOrWhiteSpace(AADE_UserID) || string.IsNullOrWhiteSpace(AADE_ApiSubscriptionKey))
                return Answer(HttpStatusCode.Unauthorized, "Unauthorized", new XElement("ResponseDoc", new XElement("statusCode", "Unauthorized")));
            return null;
        }

        /// <summary>
        /// No network call is made: the answer is OK whenever both credentials are non-blank, and
        /// only the local folder is created. A real check reaches the tax authority's myDATA
        /// service, which rejects wrong credentials.
        /// </summary>
        public RequestDocTransmissionResult CheckMyDataConnection()
        {
            RequestDocTransmissionResult refused = CheckCredentials();
            if (refused != null) return refused;
            Directory.CreateDirectory(ServiceFolder);
            return Answer(HttpStatusCode.OK, "OK", new XElement("ResponseDoc", new XElement("statusCode", "Success")));
        }

        /// <summary>Keeps the document in the local service's folder and answers with the next mark number.</summary>
        public RequestDocTransmissionResult SendInvoice(CustomerInvoice invoice)
        {
            RequestDocTransmissionResult refused = CheckCredentials();
            if (refused != null) return refused;
            Directory.CreateDirectory(ServiceFolder);
            // The mark comes from the local counter below, not from the myDATA service, which
            // assigns marks to the documents it accepts. The QR address set later is a file link
            // to the saved XML, not a web address.
            long mark = NextMark();
            string uid = Guid.NewGuid().ToString("N").ToUpperInvariant();
            var doc = new XElement("invoice",
                new XElement("mark", mark), new XElement("uid", uid),
                new XElement("issuerVat", invoice.Issuer?.Vat), new XElement("counterpartVat", invoice.Customer?.Vat),
                new XElement("type", invoice.InvoiceType), new XElement("series", invoice.SeriesAbbreviation),
                new XElement("aa", invoice.InvoiceSerialNumber), new XElement("issueDate", invoice.IssueDate.ToString("yyyy-MM-dd")),
                new XElement("paymentMethod", (int)invoice.PaymentMethod), new XElement("classification", invoice.AADEIncomeClassificationType),
                new XElement("lines", (invoice.InvoiceItems ?? new System.Collections.Generic.List<InvoiceLine>()).Select((l, i) =>
                    new XElement("line", new XElement("lineNumber", i + 1), new XElement("description", l.ItemDescription),
                        new XElement("quantity", l.Quantity.ToString(CultureInfo.InvariantCulture)),
                        new XElement("netValue", l.ComputedNetTotal.ToString(CultureInfo.InvariantCulture)),
                        new XElement("vatAmount", l.VatTotal.ToString(CultureInfo.InvariantCulture))))),
                new XElement("totalNetValue", invoice.LinesNetTotal.ToString(CultureInfo.InvariantCulture)),
                new XElement("totalVatAmount", invoice.VatTotal.ToString(CultureInfo.InvariantCulture)),
                new XElement("totalGrossValue", (invoice.LinesNetTotal + invoice.VatTotal).ToString(CultureInfo.InvariantCulture)));
            doc.Save(Path.Combine(ServiceFolder, mark + ".xml"));
            var result = Answer(HttpStatusCode.OK, "OK", new XElement("ResponseDoc", new XElement("invoiceUid", uid), new XElement("invoiceMark", mark)));
            result.MARK = mark.ToString(CultureInfo.InvariantCulture);
            result.UID = uid;
            result.QrUrl = new Uri(Path.Combine(ServiceFolder, mark + ".xml")).AbsoluteUri;
            return result;
        }

        /// <summary>Marks a kept document as cancelled and answers with a new mark number for the cancellation.</summary>
        public RequestDocTransmissionResult CancelInvoice(string mark)
        {
            RequestDocTransmissionResult refused = CheckCredentials();
            if (refused != null) return refused;
            string file = Path.Combine(ServiceFolder, (mark ?? "") + ".xml");
            if (!File.Exists(file))
                return Answer(HttpStatusCode.NotFound, "Not Found", new XElement("ResponseDoc", new XElement("statusCode", "ValidationError")));
            // The cancellation only adds an element to the saved file. Its mark comes from the
            // same local counter, so invoices and cancellations share one number sequence here.
            long cancellation = NextMark();
            XElement doc = XElement.Load(file);
            doc.Add(new XElement("cancelledByMark", cancellation));
            doc.Save(file);
            var result = Answer(HttpStatusCode.OK, "OK", new XElement("ResponseDoc", new XElement("cancellationMark", cancellation)));
            result.CancellationMark = cancellation.ToString(CultureInfo.InvariantCulture);
            return result;
        }

        private long NextMark()
        {
            string counter = Path.Combine(ServiceFolder, "lastmark.txt");
            // With no counter file, the first mark is 400000000000001. A counter file that does
            // not parse leaves last at 0, so the next mark is 1.
            long last = 400000000000000L;
            if (File.Exists(counter)) long.TryParse(File.ReadAllText(counter).Trim(), out last);
            last++;
            File.WriteAllText(counter, last.ToString(CultureInfo.InvariantCulture));
            return last;
        }
    }
}
