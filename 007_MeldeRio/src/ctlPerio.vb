' Holds the designer half of a DevExpress user control: it declares the vertical-grid row property
' fields, the disposal logic and the shared state that the control's other parts read and write.
' That state includes a collection of measurement series, a dictionary of teeth, a fixed
' three-dimensional cache of measurement objects, flags that turn off validation while values are
' written in code, four colour fields, a patient object and four events. The constructor builds
' the child controls through InitializeComponent before any of this state can be bound to the
' grid.
Imports System.Windows.Forms
Imports System.Drawing

Imports MainWrk

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctlPerio
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer added no non-visual components, so it is
        ' checked first; when disposing is False the call comes from finalization and managed
        ' objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the control's own handle and child controls are
        ' released even when there was nothing in components.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these rows as Friend WithEvents lets methods with a Handles clause attach to them
    ''' automatically when each field is assigned.
    ''' </summary>
    Friend WithEvents MultiEditorRowProperties11 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties12 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties13 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties14 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties15 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties16 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties17 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties18 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties19 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties20 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties21 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties22 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties23 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties24 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties25 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties26 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties27 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties28 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties29 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties30 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties31 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties32 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties33 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties34 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties35 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties36 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties37 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties38 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties39 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties40 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties41 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties42 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties43 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties44 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties45 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties46 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties47 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties48 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties
    Friend WithEvents MultiEditorRowProperties1 As DevExpress.XtraVerticalGrid.Rows.MultiEditorRowProperties

    ''' <summary>
    ''' Created at declaration, so the collection is never Nothing once the control exists; other
    ''' code can add to it without checking first.
    ''' </summary>
    Public PerioMetriseisCollection As New cPerioSeiraMetrisewnCollection
    ''' <summary>
    ''' An indexer assignment on an existing tooth number replaces the entry, while Dictionary.Add
    ''' with a duplicate key throws ArgumentException.
    ''' </summary>
    Public SkipTeeth As New Generic.Dictionary(Of Integer, cTooth) '------------------------used when we alternate the 3 at a a time functionality
    ''' <summary>
    ''' VB bounds are inclusive, so this is 32 x 3 x 2 = 192 slots with indexes 0-31, 0-2 and 0-1.
    ''' Every slot starts as Nothing until filled, so readers must test for Nothing.
    ''' </summary>
    Private MetrisiDataArray(31, 2, 1) As cPerioMetrisi '-----------------optimization in populating(gridx,y,cellx)cellys are the 3 readings

    ''' <summary>
    ''' Being Public, outside callers can set it too. It must go back to False after each batch of
    ''' writes, or user edits would also skip validation.
    ''' </summary>
    Public bSetCellValue As Boolean = False '-------------------------------flag to suppress cell validation code in spin when cell values are set from array

    '----------------------------------When changing the Spin editor we have a flag set here. Used mainly to call update function
    '----------------------------------just once
    Private mSpinRedValueChangingFlag As Boolean = False
    ''' <summary>
    ''' Color is a structure, so each of these four fields holds Color.Empty until it is assigned.
    ''' </summary>
    Private cPlaqueColor As Color
    Private cCalculusColor As Color
    Private cBleedingColor As Color
    Private cSuppurationColor As Color

    ''' <summary>
    ''' No instance is created here, so this field is Nothing until a caller assigns a patient.
    ''' </summary>
    Public oAsthenis As cAsthenis

    ''' <summary>
    ''' RaiseEvent on any of these four events does nothing when no handler is attached, so the
    ''' control works without listeners.
    ''' </summary>
    Public Event PerioGridModified As PerioGridModifiedEventHandler
    Public Event PerioExamDeleted As PerioExamDeletedEventHandler
    Public Event PerioExamAdded As PerioExamAddedEventHandler
    Public Event PerioExamModified As PerioExamModifiedEventHandler

    ''' <summary>
    ''' InitializeComponent must run first because it creates the grid rows and attaches their
    ''' WithEvents handlers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Like any Boolean field it starts as False.
    ''' </summary>
    Private bInigGrid As Boolean
End Class
