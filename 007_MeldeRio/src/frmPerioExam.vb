''' <summary>
''' One periodontal examination (PERIOEXAMS): its date, doctor and notes. A new one is added for
''' the patient of the perio chart it was opened from; the chart's list is then reloaded.
''' </summary>
Public Class frmPerioExam
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The controls are created as the form's fields, and the constructor gives them their
    ''' positions.
    ''' </summary>
    Friend WithEvents dtExamDate As New DevExpress.XtraEditors.DateEdit
    Friend WithEvents cboProvider As New DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtNotes As New DevExpress.XtraEditors.MemoEdit
    Friend WithEvents btnSave As New DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As New DevExpress.XtraEditors.SimpleButton

    Public obj As cPerioExam
    Public CallerControl As ctlPerio
    Private mblnNewRecord As Boolean
    Private mblnDataSaved As Boolean = True

    Public Sub New()
        MyBase.New()
        Dim lblDate As New DevExpress.XtraEditors.LabelControl With {.Text = rm.GetString("EXAM"), .Location = New Point(12, 15)}
        Dim lblProvider As New DevExpress.XtraEditors.LabelControl With {.Text = rm.GetString("DOCTOR"), .Location = New Point(12, 45)}
        dtExamDate.SetBounds(110, 12, 150, 20)
        cboProvider.SetBounds(110, 42, 250, 20)
        ' With the text editor disabled, the user can only pick a loaded provider, so SelectedItem
        ' is either one of those items or Nothing.
        cboProvider.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        txtNotes.SetBounds(12, 72, 348, 90)
        btnSave.SetBounds(164, 172, 95, 25)
        btnClose.SetBounds(265, 172, 95, 25)
        btnSave.Text = "OK"
        btnClose.Text = rm.GetString("CLOSE")
        Me.Controls.AddRange(New Control() {lblDate, dtExamDate, lblProvider, cboProvider, txtNotes, btnSave, btnClose})
        Me.ClientSize = New Size(372, 208)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Text = rm.GetString("NEW_EXAM")
        Me.AcceptButton = btnSave
        Me.CancelButton = btnClose
        LoadProvidersInCombo(cboProvider)
        ' The active provider is preselected for a new exam, and FillFormWithObjectData can
        ' replace that choice.
        If PubActiveProvider IsNot Nothing Then SelectItemInCombo(CStr(PubActiveProvider.ID), cboProvider)
    End Sub

    Public Property NewRecord() As Boolean
        Get
            Return mblnNewRecord
        End Get
        Set(ByVal value As Boolean)
            ' Setting True also marks the form unsaved, while setting False leaves DataSaved as it
            ' is.
            mblnNewRecord = value
            If value Then DataSaved = False
        End Set
    End Property

    Public Property DataSaved() As Boolean
        Get
            Return mblnDataSaved
        End Get
        Set(ByVal value As Boolean)
            mblnDataSaved = value
        End Set
    End Property

    ''' <summary>
    ''' obj must be set first. The provider is selected only when its ID is above zero, and the
    ''' title switches from the new-exam text to the exam date.
    ''' </summary>
    Public Sub FillFormWithObjectData()
        dtExamDate.DateTime = obj.ExamDate
        txtNotes.Text = obj.Notes
        If obj.Provider IsNot Nothing AndAlso obj.Provider.ID > 0 Then SelectItemInCombo(CStr(obj.Provider.ID), cboProvider)
        Me.Text = obj.ExamDate.ToShortDateString
    End Sub

    Private Sub Field_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtExamDate.EditValueChanged, cboProvider.SelectedIndexChanged, txtNotes.TextChanged
        DataSaved = False
    End Sub

    ''' <summary>Writes the exam and tells the perio chart.</summary>
    Public Sub Save()
        If NewRecord Then
            ' A new exam is built here and linked to the patient of CallerControl, so
            ' CallerControl must be set before saving a new record.
            obj = New cPerioExam
            obj.objDB = PubObjDB
            obj.AstheniID = CInt(CallerControl.oAsthenis.ID)
        End If
        obj.ExamDate = dtExamDate.DateTime
        obj.Notes = txtNotes.Text
        ' An empty cProvider replaces the old one, so clearing the combo does not keep the
        ' previous provider.
        obj.Provider = New cProvider
        ' Each combo item wraps its cProvider in the Obj property of a GenLib.cGeneralObject.
        If cboProvider.SelectedItem IsNot Nothing Then obj.Provider = CType(CType(cboProvider.SelectedItem, GenLib.cGeneralObject).Obj, cProvider)
        If NewRecord Then
            obj.Insert()
            ' Once inserted, the exam counts as existing, so a later Save updates it.
            NewRecord = False
            CallerControl.LoadPerioExams(obj)
            CallerControl.PerioExamAddedCall(obj)
        Else
            obj.Update()
            ' The chart's exam list is reloaded in both branches before it is told whether the
            ' exam was added or modified.
            CallerControl.LoadPerioExams(obj)
            CallerControl.PerioExamModifiedCall(obj)
        End If
        DataSaved = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Save()
            ' The form closes only if Save succeeds, and after an error it stays open with the
            ' entered values.
            Me.Close()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing treats any edits as handled and keeps nothing.
        DataSaved = True
        Me.Close()
    End Sub

End Class
