' Holds the designer-declared part of the main form: the DevExpress bar buttons, submenus and
' toolbars, the Windows Forms timers, an image list, a tabbed MDI manager and an auto-hide dock
' container, plus an IRC events object that is created along with the form. The fields are
' declared WithEvents, so handlers attached through Handles clauses follow whatever object is
' assigned to each field. The constructor calls InitializeComponent before anything else. Dispose
' releases the components container and then always lets the base Form dispose.
#Region "Imports"

Imports System
Imports System.ComponentModel
Imports Infragistics.Win
Imports MainWrk.FrmHelpers
Imports MainWrk.InstantAppointmentsHandler
Imports MainWrk.cKefalaio
Imports Google.Apis.Calendar.v3.Data
Imports MainWrk.GoogleCalendarHandler
Imports MainWrk
Imports DevExpress.XtraScheduler
Imports Network.cIRCEvents
Imports Network.cIRCCollection
Imports Microsoft.Win32

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements MainWrk.IEpilogiAstheni

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each bar item is Friend and WithEvents: code in the same assembly can reach it, and
    ''' assigning a new object to the field moves any Handles subscriptions to that object.
    ''' </summary>
    Friend WithEvents BarStatistika_Randevou_Asthenwn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarTools As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarCheckNewVersion As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarRithmiseisSyzitisewn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSyndesiSyzitiseis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarWindow As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarOrizontiaParathesi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarKatakorifiParathesi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarEpikalipsi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarMinimizeAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarNormalAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarCloseAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarMdiChildrenListItem1 As DevExpress.XtraBars.BarMdiChildrenListItem
    Friend WithEvents BarHelp As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarPeriexomenaEvretirio As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarMeldeRioStoWeb As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarDentalWiki As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarTool2 As DevExpress.XtraBars.Bar
    ''' <summary>
    ''' These are System.Windows.Forms timers, so their Tick events run on the UI thread and their
    ''' handlers can update controls directly without marshalling.
    ''' </summary>
    Friend WithEvents IRCTimer As System.Windows.Forms.Timer
    Friend WithEvents tmrChatBlinker As System.Windows.Forms.Timer
    Friend WithEvents CheckRandevouTimer As System.Windows.Forms.Timer
    Friend WithEvents BarEpiloges As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageList16x16 As System.Windows.Forms.ImageList
    Friend WithEvents BarExportData As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarProviders As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarLinkContainerItem1 As DevExpress.XtraBars.BarLinkContainerItem
    Friend WithEvents BarToolbarsListItem1 As DevExpress.XtraBars.BarToolbarsListItem
    Friend WithEvents BarListItem1 As DevExpress.XtraBars.BarListItem
    Friend WithEvents BarImagesAndScan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarTool3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarSelectedPatient As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' A BarEditItem shows its value through a repository item, and this button-edit repository
    ''' provides the in-place editor for the selected-patient bar item.
    ''' </summary>
    Friend WithEvents RepositoryBarSelectedPatient As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents DefaultLookAndFeelGlobal As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents XtraTabbedMdiManager1 As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents BarSubscriptionActivate As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarBuyNow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarAnaforaOdontiatrikesErgasiesSynola As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarAnaforaAsfalistikwnTameiwnSynolla As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarRenewSubscription As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarMailMerge As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tmrCheckForUpdates As System.Windows.Forms.Timer
    Friend WithEvents BarAnaforaProteinomenoSxedioTHerapeias As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarAppointmentLabels As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarTreatmentCategories As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarContacts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarEsodaEksoda As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarUserPermissions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarAnaforaErgasiwnAnaIatro As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarInvoices As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents hideContainerBottom As DevExpress.XtraBars.Docking.AutoHideContainer

    ''' <summary>
    ''' Read-write property containing the IRC network.
    ''' </summary>
    ''' <value>The new or current IRC reference.</value>
    ''' <returns>The current IRC reference.</returns>
    Public WithEvents IRC As Network.cIRCEvents = New Network.cIRCEvents()

#Region "Vars"
    ''' <summary>
    ''' Each form instance holds its own cAsthenis reference, which stays Nothing until something
    ''' assigns it.
    ''' </summary>
    Private m_EpilegmenosAsthenis As MainWrk.cAsthenis

#End Region

    ''' <summary>
    ''' Like every Boolean field, this starts as False.
    ''' </summary>
    Private firstActivation As Boolean

    ''' <summary>
    ''' This public String starts as Nothing, not as an empty string, so callers that read it before
    ''' it is set must allow for Nothing.
    ''' </summary>
    Public frmKeys As String

    ''' <summary>
    ''' In designer-generated forms, InitializeComponent creates and configures the declared
    ''' controls, so any code that uses those fields must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form still disposes even if disposing the components
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects are
            ' left alone; components can also be Nothing if no component needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form dispose runs last and takes the same disposing flag, so it releases
            ' its own handle and child controls in either case.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
