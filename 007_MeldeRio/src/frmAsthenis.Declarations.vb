' Declares the patient form's dispose logic, its shared fields and its constructor. The
' constructor builds the designer controls, runs the cboFylo and provider-combo loaders, and
' creates the title, patient and selected treatment-work objects against PubObjDB. It then removes
' the medical history tab when the active role may not display it, and localizes the controls
' last.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports System.Drawing.Image
Imports DevExpress.XtraScheduler
Imports MainWrk
Imports System.Collections.Generic
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraNavBar
Partial Public Class frmAsthenis
    Inherits System.Windows.Forms.Form
    Implements IRecalls, MainWrk.IChargesAndPatientTreatment, MainWrk.IPayments,
                MainWrk.ITreatmentWork,
                MainWrk.IRandevou

#Region "Class Members"
#End Region

#Region "Dispose"
    ''' <summary>
    ''' Releases the designer's components container only on explicit disposal; the finalizer path
    ''' only calls the base class.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region "Declaration"
    ''' <summary>
    ''' True means no unsaved changes, which is the state of a freshly opened form.
    ''' </summary>
    Private mvarDataSaved As Boolean = True                                         'Data have been saved flag
    Private m_LoadPerioExams As Boolean = True
    Public objToothWork As New cTreatmentWork(PubObjDB)                                'object toothtreatment
    Public WithEvents objTreat As New cTreatmentDesigner(rm)                                      'form for patient movements like charges payments
    Public flagAsthenisObjectLoaded As Boolean = False
    Private WithEvents AsyncDataReciever As New cAsyncDataReceiver
#End Region

    Dim m_RandevouLocked As Boolean = False

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' 
    '   Purpose : Initialisation of form
    '  
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        LoadcboFylo()
        LoadProvidersInCombo(cboTheraponIatros, False, False)

        '''''''''''''''' Load Class level variables ''''''''''''''''''''
        ofrmTitle = New cfrmWorks()
        objAsthenis = New cAsthenis(PubObjDB)
        moSelectedTreatmentWork = New cTreatmentWork(PubObjDB)
        If PubActiveUserRole.DisplayMedicalHistory = False Then
            ' ByPassTabIndexEvent is True only while the tab is removed and the selection is reset
            ' to the first page.
            ByPassTabIndexEvent = True
            TabControl1.TabPages.Remove(TabPageIstorikoAdv)
            TabControl1.SelectedIndex = 0
            ByPassTabIndexEvent = False
        End If
        LocalizeControls()
    End Sub

End Class
