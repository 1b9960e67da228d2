<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlIstorikoIatrikoVold
    Inherits MeldeRio.ctlIstorikoBase

    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LayoutControlMainIatriko As DevExpress.XtraLayout.LayoutControl

    Friend WithEvents CtlYesNoDateMemo1 As ctlYesNoLabelDateMemo
    Friend WithEvents CtlYesNoLabelMemo6 As ctlYesNoLabelMemo
    Friend WithEvents CtlYesNoLabelMemo5 As ctlYesNoLabelMemo
    Friend WithEvents CtlYesNoLabelMemo4 As ctlYesNoLabelMemo
    Friend WithEvents CtlYesNoLabelMemo3 As ctlYesNoLabelMemo
    Friend WithEvents CtlYesNoLabelMemo1 As ctlYesNoLabelMemo
    Friend WithEvents CtlYesNoLabel54 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel53 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel52 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel51 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel50 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel49 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel48 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel47 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel46 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel45 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel44 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel43 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel42 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel41 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel40 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel39 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel38 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel28 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel25 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel22 As ctlYesNoLabel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CtlYesNoLabel33 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel32 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel30 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel29 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel27 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel26 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel24 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel23 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel21 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel20 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel19 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel18 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel17 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel16 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel15 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel14 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel13 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel12 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel11 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel10 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel9 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel8 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel7 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel6 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel5 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel4 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel3 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel2 As ctlYesNoLabel
    Friend WithEvents CtlYesNoLabel1 As ctlYesNoLabel
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem30 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem29 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem38 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem33 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem32 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem35 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem36 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem39 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents SimpleSeparator2 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem31 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem34 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem37 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem64 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem63 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem62 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem61 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem60 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem59 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem58 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem57 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem56 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem55 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem54 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem53 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem52 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem51 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem50 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem46 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem45 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem77 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem78 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem79 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
