' Declares part of a Windows Forms form: fields for its record state and helper objects, the
' constructor, disposal and the control fields the designer wires up. The constructor calls
' InitializeComponent first, then InitFormObjects, then LocalizeControls, so both later calls find
' the controls already created. Dispose releases the component container before handing off to the
' base form. Option Strict Off lets this class use late binding and implicit narrowing
' conversions.
Option Strict Off
Imports MeldeRio.MainWrk
Imports MeldeRio.DataWrk

Imports MeldeRio.GenLib.General
Imports MeldeRio.GenLib


Partial Public Class frmPromitheftis
    Inherits System.Windows.Forms.Form

    'Local variables - properties
    Private mvarNewRecord As Boolean
    ''' <summary>
    ''' Starts as True, while mvarNewRecord and the three tab flags below default to False.
    ''' </summary>
    Private mvarDataSaved As Boolean = True

    'Other local variables
    Private ofrmTitle As MainWrk.cfrmWorks
    Private objPromitheftis As MainWrk.cPromitheftis

    ''' <summary>
    ''' Declared with Dim at class level, so these flags are private like the mvar fields and each
    ''' starts as False.
    ''' </summary>
    Dim tabYlika As Boolean
    Dim tabParageliesParalaves As Boolean
    Dim tabLogariasmoi As Boolean

    Friend WithEvents btnParalavesEpistrofi As System.Windows.Forms.Button

    'Windows Form Designer generated code
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.InitFormObjects()
        Me.LocalizeControls()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose( ByVal disposing As Boolean )
        ' Managed components are released only when disposing is True, meaning an explicit Dispose
        ' call rather than finalization; the base call below runs in both cases.
        If disposing Then
            ' The container field may never have been assigned, so it is checked for Nothing
            ' before use to avoid a null reference.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose( disposing )
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.Container
    ''' <summary>
    ''' Each WithEvents field lets Handles clauses elsewhere in the class attach event handlers to
    ''' that control.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label1 is Public, unlike the Friend controls, so code outside the assembly can reach it.
    ''' </summary>
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAFM As System.Windows.Forms.TextBox
    Friend WithEvents txtPromitheftis As System.Windows.Forms.TextBox
    Friend WithEvents txtDieftinsi As System.Windows.Forms.TextBox
    Friend WithEvents txtPoli As System.Windows.Forms.TextBox
    Friend WithEvents txtNomosPerioxi As System.Windows.Forms.TextBox
    Friend WithEvents txtTK As System.Windows.Forms.TextBox
    Friend WithEvents txtBankAccountNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtBankName As System.Windows.Forms.TextBox
    Friend WithEvents txtSimioseis As System.Windows.Forms.TextBox
    Friend WithEvents txtIstoselida As System.Windows.Forms.TextBox
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents txtTil4 As System.Windows.Forms.TextBox
    Friend WithEvents txtTil3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTil2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTil1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Despite its lbl prefix, this field holds a TelephonesCtl control, not a Label.
    ''' </summary>
    Friend WithEvents lblPerTil3 As TelephonesCtl.TelephonesCtl

End Class
