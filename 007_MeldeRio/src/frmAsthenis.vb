' Declares the fields and controls of a Windows Forms window that implements the MainWrk
' interfaces IRecalls, IChargesAndPatientTreatment, IPayments, ITreatmentWork and IRandevou. It
' holds a cAsthenis object plus references to a cfrmWorks, a selected cTreatmentWork and a
' cPatientTreatment, alongside flags and a stored canvas point. The controls are tab pages,
' labels, text boxes, buttons, an image list, TelephonesCtl controls and DevExpress grid columns.
' Every control field is declared WithEvents, so event handlers attach through Handles clauses on
' these fields.
Imports MainWrk
Imports MainWrk.AppointmentHandling
Imports Elvovex.Charts
Imports DevExpress.XtraEditors.Repository
Imports Elvovex.Synchronization
Imports Elvovex.Async.AsyncServiceProvider
Imports DevExpress.XtraScheduler
Imports DevExpress.Utils.CommonDialogs

Partial Public Class frmAsthenis
    Inherits System.Windows.Forms.Form
    Implements MainWrk.IRecalls, MainWrk.IChargesAndPatientTreatment, MainWrk.IPayments, MainWrk.ITreatmentWork, MainWrk.IRandevou

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' A Boolean field starts as False in Visual Basic, so the form counts as editing an existing
    ''' record until this flag is set to True.
    ''' </summary>
    Dim mvarNewRecord As Boolean 'boolean type variable to know if iis new record or edit record. 

    Dim ofrmTitle As MainWrk.cfrmWorks
    ''' <summary>
    ''' Point is a value type, so until it is assigned this holds Point.Empty, which is (0, 0).
    ''' </summary>
    Dim TreatmentCanvaRightClickLocation As Point
    ''' <summary>
    ''' Being Public, any caller holding the form can read or replace this object, and it stays
    ''' Nothing until something assigns it.
    ''' </summary>
    Public objAsthenis As cAsthenis 'public object to create and use an instance of the cAstheni class.
    Private moSelectedTreatmentWork As MainWrk.cTreatmentWork
    Private objPatientTreat As MainWrk.cPatientTreatment

    ''' <summary>
    ''' One Dim statement declares four separate Boolean fields, and each one starts as False.
    ''' </summary>
    Public tabRandevouEidopoiiseis, tabLogariasmoi, tabPlano, tabEikones As Boolean

    ''' <summary>
    ''' Starts as False, and nothing declared here sets it.
    ''' </summary>
    Dim ByPassTabIndexEvent As Boolean
    ''' <summary>
    ''' With WithEvents, assigning a new grid view to this field moves any Handles-bound handlers
    ''' from the old instance to the new one.
    ''' </summary>
    Friend WithEvents GridPaymentsView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colPaymentsID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPaymentsTransactionDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPaymentsTheValue As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPaymentsNotes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHost As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHostID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colARITHMOS_APODIKSIS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblPeriemfyIstoriko As System.Windows.Forms.Label
    Friend WithEvents lblPeriodontIstoriko As System.Windows.Forms.Label
    Friend WithEvents btnNewInvoice As System.Windows.Forms.Button

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtTil2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTil1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTil3 As System.Windows.Forms.TextBox
    Friend WithEvents txtGenisi As System.Windows.Forms.TextBox
    Friend WithEvents txtTaftotita As System.Windows.Forms.TextBox
    Friend WithEvents txtTil4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite their lbl prefix, these four fields hold TelephonesCtl.TelephonesCtl controls rather
    ''' than Label controls.
    ''' </summary>
    Friend WithEvents lblPerTil3 As TelephonesCtl.TelephonesCtl
    Friend WithEvents lblPerTil1 As TelephonesCtl.TelephonesCtl
    Friend WithEvents lblPerTil4 As TelephonesCtl.TelephonesCtl
    Friend WithEvents lblPerTil2 As TelephonesCtl.TelephonesCtl
    Friend WithEvents txtIstoselida As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    ''' <summary>
    ''' This container is Private and not declared WithEvents, so no Handles clause can bind to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnDeleteCharge As System.Windows.Forms.Button
    Friend WithEvents btnNewCharge As System.Windows.Forms.Button
    Friend WithEvents btnDeletePayment As System.Windows.Forms.Button
    Friend WithEvents btnNewPayment As System.Windows.Forms.Button
    Friend WithEvents txtChargesPaymentsSum As System.Windows.Forms.TextBox
    Friend WithEvents txtChargesSum As System.Windows.Forms.TextBox
    Friend WithEvents txtPaymentsSum As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The image list is declared WithEvents like the other controls, although it is a component
    ''' and not a visible control.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

#End Region

End Class
