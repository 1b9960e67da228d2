<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlIstorikoPerio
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

    Friend WithEvents LayoutControlMain As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EVRHMATA_KEFALH As MeldeRio.ctlYesNoLabel
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents APOKATASTATIKES As MeldeRio.ctlYesNoLabel
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SXHMA_OULWN As MeldeRio.ctlLabelRadioDynamic
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents XRWMA_OULWN As MeldeRio.ctlLabelRadioDynamic
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents YFH_OULWN As MeldeRio.ctlLabelRadioDynamic
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EKSELKWSH As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents OULOVLENOGONIA_PROB As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents PERIO_APOSTHMA As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TYPOS_SIGLISIS As MeldeRio.ctlLabelRadioDynamic
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents YPERKINHTIKOTHTA As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents VRYGMOS As MeldeRio.ctlYesNoLabel
    Friend WithEvents KRADASMOS As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents APOTRIVES_AFXENIKES As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents APOTRIVES_MASHTIKES As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EMPLOKH_DIXASMWN As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ENDO_THER_DONTIA As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents PERIOAKR_ALLOIWSEIS As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents EGLEISTA_HMIEGLEISTA As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents KAKOTEXNES_APOKATASTASEIS As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents TERHDONIKES_VLAVES As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents ENAPOTHESEIS_TRYGIAS As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents ATELEIES_ENDO_THER As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents EGGYTHTA_RIZWN As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents KATHETES_OSTIKES_VLAVES As MeldeRio.ctlYesNoLabelTeeth
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem29 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem30 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem31 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem32 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem33 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem34 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EVRHMATA_XEILH As MeldeRio.ctlYesNoLabelMemo
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DONTIA_ELEIPONTA As MeldeRio.ctlYesNoLabel
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KAKOTEXNIES As MeldeRio.ctlYesNoLabel
    Friend WithEvents TERHDONES As MeldeRio.ctlYesNoLabel
    Friend WithEvents LayoutControlItem35 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ANWMALIES_SIGLISIS As MeldeRio.ctlPerioAnwmaliesSyglisis
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents KATEF_GLISTR As MeldeRio.ctlPerioKatefthinsiGlystrimatos
    Friend WithEvents LayoutControlItem36 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PRO_EPAFES As MeldeRio.ctlProoresEpafesx4
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ALLA_EVRHMATA_SGS As ctlYesNoLabelMemo
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ORIZ_OST_APWLEIA As MeldeRio.ctlPerioOrizontiaOstikiApoleia
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents XWROS_PERIRRIZIOU As MeldeRio.ctlPerioXwrosPerioriziou
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PROVIDER_ID As ctlDoctorPicker
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem


End Class
