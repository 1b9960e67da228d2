Imports MainWrk
Imports GenLib.basUtilities

Partial Class frmAsthenis
    Inherits System.Windows.Forms.Form


    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtSimioseis As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnNewRandevou As System.Windows.Forms.Button
    Friend WithEvents btnDeleteRecall As System.Windows.Forms.Button
    Friend WithEvents btnNewRecall As System.Windows.Forms.Button


    Friend WithEvents NumRecallDays As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents TabPageEikonesSimeioseis As System.Windows.Forms.TabPage
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents CtlImageScanAndBrowse1 As MeldeRio.ctlImageScanAndBrowse
    Friend WithEvents CtlPicPatient As MeldeRio.ctlPicEdit
    Friend WithEvents btnPrintRandevou As System.Windows.Forms.Button
    Friend WithEvents TabPagePerio As System.Windows.Forms.TabPage
    Friend WithEvents CtlPerio1 As MeldeRio.ctlPerio
    Friend WithEvents TabControlTreatAndPerio As System.Windows.Forms.TabControl
    Friend WithEvents tabLeptomeriesTherapeias As System.Windows.Forms.TabPage
    Friend WithEvents tabPeriodontogramma As System.Windows.Forms.TabPage
    Friend WithEvents chShowTreatmentWorks As System.Windows.Forms.CheckBox
    Friend WithEvents chShowPerio As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboPerioExams As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PopupMenuTreatment As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarCheckItemNeogilosFragmos As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItemMeiktosFragmos As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarCheckItemMonimosFragmos As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarButtonItemDontiAllagiSe As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarCheckItemFreezeTreatment As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarButtonItemApoptosiAnatoli As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonProteinomenoSxedioThrerapeias As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LookUpEponimo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LookUpOnoma As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LookUpPatronimo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LookUpDieftinsi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LookUpNomosPerioxi As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LookUpPoli As DevExpress.XtraEditors.LookUpEdit
End Class
