// Stand-in for Infragistics.Win: the enumerations the editors and MeldeRio's designers name.
using System;

namespace Infragistics.Win
{
    public enum DefaultableBoolean { Default, True, False }
    public enum UIElementBorderStyle { Default, None, Solid, Inset, Raised, Etched, Dashed, Dotted, InsetSoft, RaisedSoft, Rounded1, Rounded4, TwoColor, WindowsVista }
    public enum UIElementButtonStyle { Default, Button, Button3D, Flat, Popup, Borderless, ButtonSoft, PopupSoft, WindowsXPCommandButton, Office2003ToolbarButton, Office2007RibbonButton, VisualStudio2005Button }
    public enum EmbeddableEditorArea { Default, Editor, Text, TextArea, Value, Button, ButtonArea, DropDown, Item, Spin, LabelArea, Custom, CustomEditorArea }
    public enum EmbeddableElementDisplayStyle { Default, Standard, Office2000, OfficeXP, Office2003, VisualStudio2005, Office2007, WindowsVista }
    public enum DropDownStyle { Default, DropDown, DropDownList }
    public enum ButtonDisplayStyle { Always, Never, OnMouseEnter, OnMouseHover, OnCellActivate, OnRowActivate }
    public enum ButtonAlignment { Default, Left, Right }
    public enum DropDownListAlignment { Default, Left, Right, Center }
    public enum ValueListSortStyle { Default, None, Ascending, Descending, AscendingByValue, DescendingByValue }
    public enum HAlign { Default, Left, Center, Right }
    public enum VAlign { Default, Top, Middle, Bottom }
    public enum Alpha { Default, UseAlphaLevel, Opaque, Transparent }
    public enum GradientStyle { Default, None, Vertical, Horizontal, BackwardDiagonal, ForwardDiagonal, Elliptical, Rectangular, Circular, VerticalBump, HorizontalBump, GlassTop20, GlassTop37, GlassTop50, GlassBottom20, GlassBottom37, GlassBottom50, GlassLight75 }
    public enum CheckEditorPropertyIds { Appearance, CheckedAppearance, HotTrackingAppearance, IndeterminateAppearance, CheckState, CheckAlign, Style, ThreeState }
    public enum EditCheckStyle { Default, Check, Button, Custom }
    public enum ScrollBarDisplayStyle { Default, Always, Never, Automatic }

    [Flags]
    public enum AppearancePropFlags : long
    {
        None = 0, BackColor = 1, BackColor2 = 2, BackColorAlpha = 4, BackGradientStyle = 8, BorderColor = 16, BorderColor3DBase = 32,
        ForeColor = 64, ForeColorDisabled = 128, BackColorDisabled = 256, BackColorDisabled2 = 512, BorderAlpha = 1024,
        Cursor = 2048, FontData = 4096, Image = 8192, ImageAlpha = 16384, ImageBackground = 32768, ImageBackgroundAlpha = 65536,
        ImageBackgroundStyle = 131072, ImageHAlign = 262144, ImageVAlign = 524288, TextHAlign = 1048576, TextVAlign = 2097152,
        TextTrimming = 4194304, ForegroundAlpha = 8388608, AlphaLevel = 16777216, ThemedElementAlpha = 33554432,
        AllRender = 0x7FFFFFFF
    }

    public enum AppearancePropIds
    {
        AlphaLevel, BackColor, BackColor2, BackColorAlpha, BackColorDisabled, BackColorDisabled2, BackGradientStyle, BorderAlpha, BorderColor,
        BorderColor3DBase, Cursor, FontData, FontHeight, ForeColor, ForeColorDisabled, ForegroundAlpha, Image, ImageAlpha, ImageBackground,
        ImageHAlign, ImageVAlign, TextHAlign, TextTrimming, TextVAlign, ThemedElementAlpha, DisplayStyle
    }
}
