// Stand-in for DevExpress XtraEditors.Mask: mask settings; TextEdit uses MaskType to type its EditValue (numbers, dates).
using System;
using System.ComponentModel;

namespace DevExpress.XtraEditors.Mask
{
    public enum MaskType { None, DateTime, DateTimeAdvancingCaret, Numeric, RegEx, Regular, Simple, Custom }
    public enum AutoCompleteType { Default, None, Strong, Optimistic }

    [TypeConverter(typeof(ExpandableObjectConverter))]
    public class MaskProperties
    {
        public MaskProperties() { EditMask = ""; PlaceHolder = '_'; SaveLiteral = true; ShowPlaceHolders = true; IgnoreMaskBlank = true; }
        public string EditMask { get; set; }
        public MaskType MaskType { get; set; }
        public bool UseMaskAsDisplayFormat { get; set; }
        public bool ShowPlaceHolders { get; set; }
        public bool SaveLiteral { get; set; }
        public bool IgnoreMaskBlank { get; set; }
        public char PlaceHolder { get; set; }
        public bool BeepOnError { get; set; }
        public AutoCompleteType AutoComplete { get; set; }
        public System.Globalization.CultureInfo Culture { get; set; }
        public void Assign(MaskProperties m)
        {
            EditMask = m.EditMask; MaskType = m.MaskType; UseMaskAsDisplayFormat = m.UseMaskAsDisplayFormat; ShowPlaceHolders = m.ShowPlaceHolders;
            SaveLiteral = m.SaveLiteral; IgnoreMaskBlank = m.IgnoreMaskBlank; PlaceHolder = m.PlaceHolder; BeepOnError = m.BeepOnError; AutoComplete = m.AutoComplete;
        }
    }
}
