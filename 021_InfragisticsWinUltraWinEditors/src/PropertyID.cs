/*
 * Names the editor properties that property-change notifications report. Setters pass them to
 * NotifyPropChange, and handlers compare PropId with a member, as the DropDownStyle check does.
 */
namespace Infragistics.Win.UltraWinEditors
{
	/// <summary>
	/// Identifies the editor property named in a property-change notification.
	/// </summary>
	public enum PropertyID
	{
		/// <summary>
		/// Members take implicit values from zero in declared order, so inserting one mid-list
		/// renumbers every member after it.
		/// </summary>
		AcceptsReturn, AcceptsTab, AlwaysInEditMode, AutoComplete, AutoSize, ButtonStyle, DropDownButtonAlignment,
		DropDownButtonDisplayStyle, DropDownListAlignment, DropDownListWidth, DropDownStyle, HasMRUList, ImageTransparentColor,
		MRUList, MaxDropDownItems, MaxMRUItems, MaxValue, MinValue, Multiline, PasswordChar, ReadOnly, Scrollbars, SelectedIndex,
		SelectedItem, SelectedText, SelectionLength, SelectionStart, ShowFontNamesInFont, ShowFontTypeIndicator, SortStyle, Text,
		UseMnemonics, Value, ValueObject, WordWrap, FormatString, MaskInput, NumericType, Nullable, NullText, PromptChar
	}
}
