// Stand-in for the e-invoicing library "Invoice": the invoice document (issuer, customer, lines, totals) and its type enums.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;

namespace Invoice
{
    public enum InvoiceTypeEnum { Invoice = 1, Receipt = 2 }

    public enum PaymentMethodsEnum { DomesticBankAccount = 1, ForeignBankAccount = 2, Cash = 3, Cheque = 4, OnCredit = 5, WebBanking = 6, Pos = 7 }

    public enum IncomeClassificationValueType { category1_1, category1_3 }

    public class TaxPayer
    {
        public string FullName { get; set; }
        public string Profession { get; set; }
        public string Address { get; set; }
        public string City { get; set; }
        public string Vat { get; set; }
        public string Phone { get; set; }
        public int Branch { get; set; }
        public string Line1 { get; set; }
        public string Line2 { get; set; }
        public string Line3 { get; set; }
        public string Line4 { get; set; }
        public string Line5 { get; set; }
    }

    public class InvoiceLine
    {
        public int ID { get; set; }
        public int InvoiceID { get; set; }
        public int TreatmentID { get; set; }
        public string ItemDescription { get; set; }
        public decimal ItemNetPrice { get; set; }
        public decimal Quantity { get; set; }
        /// <summary>Discount in percent of the line's price times quantity.</summary>
        public decimal Discount { get; set; }
        public decimal VatTotal { get; set; }
        public decimal NetTotal { get; set; }

        /// <summary>Net total as price x quantity less the discount, used where NetTotal was left 0.</summary>
        public decimal ComputedNetTotal
        {
            get { return NetTotal != 0 ? NetTotal : Math.Round(ItemNetPrice * Quantity * (100 - Discount) / 100, 2); }
        }
    }

    public class CustomerInvoice
    {
        public Image Logo { get; set; }
        public TaxPayer Issuer { get; set; }
        public TaxPayer Customer { get; set; }
        public string VatExcemptionReason { get; set; }
        public string ReportNotes { get; set; }
        public string ReportFooterLeftMessage { get; set; }
        public string ReportFooterCenterMessage { get; set; }
        public string DocumentType { get; set; }
        public InvoiceTypeEnum InvoiceType { get; private set; }
        public IncomeClassificationValueType AADEIncomeClassificationType { get; set; }
        public string SeriesAbbreviation { get; set; }
        public long InvoiceSerialNumber { get; set; }
        public DateTime IssueDate { get; set; }
        public PaymentMethodsEnum PaymentMethod { get; set; }
        public string PaymentMethodName { get; set; }
        public long? AADE_MARK { get; set; }
        public long? AADE_CANCELETION_MARK { get; set; }
        public string AADE_UID { get; set; }
        public Bitmap AADE_QRURL_BITMAP { get; set; }
        public bool Voided { get; set; }
        public List<InvoiceLine> InvoiceItems { get; set; } = new List<InvoiceLine>();
        public decimal GrossTotal { get; set; }
        public decimal NetTotal { get; set; }

        public void SetAADEInvoiceType(InvoiceTypeEnum type) { InvoiceType = type; }

        /// <summary>Sum of the lines' VAT.</summary>
        public decimal VatTotal { get { return InvoiceItems == null ? 0 : InvoiceItems.Sum(l => l.VatTotal); } }

        /// <summary>Net total of the lines, where the caller set no NetTotal.</summary>
        public decimal LinesNetTotal { get { return InvoiceItems == null ? 0 : InvoiceItems.Sum(l => l.ComputedNetTotal); } }
    }
}
