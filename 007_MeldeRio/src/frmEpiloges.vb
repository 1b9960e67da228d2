' Declares the controls of a settings form built on a DevExpress XtraForm: an auto-backup option
' with buttons to check the database connection, back up and restore; a sync tab for Google
' Calendar with a calendar picker, a refresh-token box, a button to get the token and before/after
' day counts; and an invoices tab hosting an invoice settings control. The controls are WithEvents
' fields, so Handles clauses in the class can bind to their events. The constructor must run
' InitializeComponent before any control field is used, and Dispose releases the components
' container.
Imports MainWrk.cPracticeInfo
Imports MainWrk.Epiloges
Imports Bridges.clsBridges
Imports Google.Apis.Calendar.v3.Data
Imports Google.Apis.Calendar.v3
Imports DotNetOpenAuth.OAuth2
Imports FirebirdSql.Data.FirebirdClient
Imports DataFace.Connection

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEpiloges
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chAutoBackup As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnCheckDBConnection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBackupDatabase As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRestoreDatabase As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabSync As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents cboGoogleCalendar As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblHmerologio As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chSyncGoogleCalendar As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtGoogleRefreshToken As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PicGoogle As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents lblGCalNotes1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblGCalPrin As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblGCalMeta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblGCalApo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spinSyncGoogleCalDaysAfter As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spinSyncGoogleCalDaysBefore As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lblGCalTrexousa As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnGetRefreshToken As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblTokenRecieved As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TabInvoices As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CtlInvoiceSettings1 As MeldeRio.ctlInvoiceSettings
    Friend WithEvents chLoadInvoiceList As DevExpress.XtraEditors.CheckEdit

#Region " Properties "

    ''' <summary>
    ''' Auto-implemented and initialised to True for each new instance of the form.
    ''' </summary>
    Private Property LoadingSettingsForFirstTime As Boolean = True


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container can be Nothing, so the check avoids a NullReferenceException
        ' and disposes only on an explicit Dispose call, not during finalization.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs even when disposing is False, so the base form still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
