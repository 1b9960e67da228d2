' Declares the field and control part of a Windows Forms dialog: a constructor that builds the
' designer controls and then runs two further set-up routines, the standard Dispose override,
' state flags kept for the record being edited, and WithEvents references to its buttons, tab
' control, text boxes, labels and four TelephonesCtl controls. Because the controls are declared
' WithEvents, Handles clauses elsewhere in the class can bind to their events. The state fields
' are private, so only code of this partial class reads or changes them.
Option Strict Off
Option Explicit On

Imports MainWrk
Imports DataWrk
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.OleDb


Partial Public Class frmOdontotexitis
    Inherits System.Windows.Forms.Form

    Private mvarNewRecord As Boolean

    ''' <summary>
    ''' Starts as True, so the form carries no unsaved-change mark until class code sets this to
    ''' False.
    ''' </summary>
    Private mvarDataSaved As Boolean = True

    Private ofrmTitle As cfrmWorks
    Private objOdontotexnitis As cOdontotexnitis

    ''' <summary>
    ''' These three flags start as False, the Boolean default, until class code sets them.
    ''' </summary>
    Private tabErgasies As Boolean
    Private tabParageliesParalaves As Boolean
    Private tabLogariasmoi As Boolean

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Order matters: InitializeComponent creates the controls declared below, so InitFormObjects
    ''' and LocalizeControls run only after those references have been assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        InitFormObjects()
        LocalizeControls()
    End Sub

    ''' <summary>
    ''' Disposing is True on an explicit Dispose call, and only then is the components container
    ''' released. The base form's cleanup runs in both cases.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    Friend WithEvents btnParalavesEpistrofi As System.Windows.Forms.Button

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txtTil4 As System.Windows.Forms.TextBox
    Friend WithEvents txtTil3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTil2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTil1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These four fields have the TelephonesCtl control type, even though their names begin like
    ''' labels.
    ''' </summary>
    Friend WithEvents lblPerTil3 As TelephonesCtl.TelephonesCtl
    Friend WithEvents lblPerTil1 As TelephonesCtl.TelephonesCtl
    Friend WithEvents lblPerTil4 As TelephonesCtl.TelephonesCtl
    Friend WithEvents lblPerTil2 As TelephonesCtl.TelephonesCtl
    Friend WithEvents txtIstoselida As System.Windows.Forms.TextBox
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents txtSimioseis As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents txtBankAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtTK As System.Windows.Forms.TextBox
    Friend WithEvents txtNomosPerioxi As System.Windows.Forms.TextBox
    Friend WithEvents txtPoli As System.Windows.Forms.TextBox
    Friend WithEvents txtDieftinsi As System.Windows.Forms.TextBox
    Friend WithEvents txtAFM As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

#End Region

End Class
