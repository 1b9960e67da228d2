''' <summary>
''' Income and expenses in one place: the categories on the left, the ledger in the middle and
''' the yearly totals (pivot and chart) on the right. A date picked in the totals moves the
''' ledger to it; a change in the ledger reloads the totals.
''' </summary>
Public Class ctlEsodaEksodaDashBoard
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' The main split puts SplitContainerLeft (categories and ledger) on the left and the pivot and
    ''' chart on the right.
    ''' </summary>
    Friend SplitContainerMain As New SplitContainer
    Friend SplitContainerLeft As New SplitContainer
    Friend WithEvents CtlEsodaEksodaCategoriesList1 As New ctlEsodaEksodaCategoriesList
    Friend WithEvents CtlListEsodaEksoda1 As New ctlListEsodaEksoda
    Friend WithEvents CtlEsodaEksodaPivotAndChart1 As New ctlEsodaEksodaPivotAndChart

    Public Sub New()
        MyBase.New()
        SplitContainerMain.Dock = DockStyle.Fill
        SplitContainerLeft.Dock = DockStyle.Fill
        CtlEsodaEksodaCategoriesList1.Dock = DockStyle.Fill
        CtlListEsodaEksoda1.Dock = DockStyle.Fill
        CtlEsodaEksodaPivotAndChart1.Dock = DockStyle.Fill
        SplitContainerLeft.Panel1.Controls.Add(CtlEsodaEksodaCategoriesList1)
        SplitContainerLeft.Panel2.Controls.Add(CtlListEsodaEksoda1)
        SplitContainerMain.Panel1.Controls.Add(SplitContainerLeft)
        SplitContainerMain.Panel2.Controls.Add(CtlEsodaEksodaPivotAndChart1)
        Me.Controls.Add(SplitContainerMain)
        Me.Size = New Size(1000, 600)
        Me.Dock = DockStyle.Fill
    End Sub

    Private Sub ctlEsodaEksodaDashBoard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' In the designer there is no database, so nothing is sized or loaded.
        If Me.DesignMode Then Exit Sub
        Try
            ' Splitter positions are set at load time, when the control has its real width. For
            ' example, a width of 1000 gives 600 pixels to the left pair, and 30% of that panel
            ' (180 pixels) to the categories.
            SplitContainerMain.SplitterDistance = CInt(Me.Width * 0.6)
            SplitContainerLeft.SplitterDistance = CInt(SplitContainerMain.Panel1.Width * 0.3)
            ' The categories and the ledger are set up before the totals are read. If any step
            ' throws, the error is shown and the remaining steps are skipped.
            CtlEsodaEksodaCategoriesList1.InitControl()
            CtlListEsodaEksoda1.InitControl()
            CtlEsodaEksodaPivotAndChart1.LoadData()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub CtlEsodaEksodaPivotAndChart1_SelectedDateChanged(ByVal dtEsodaEksodaTotals As MainWrk.dsEsodaEksoda.ESODA_EKSODA_TOTALSDataTable, ByVal selectedDate As Date?) Handles CtlEsodaEksodaPivotAndChart1.SelectedDateChanged
        ' A pick without a date leaves the ledger where it is. The totals table passed with the
        ' event is not used here.
        If selectedDate.HasValue Then CtlListEsodaEksoda1.SetSelectedDate(selectedDate)
    End Sub

    Private Sub CtlEsodaEksodaPivotAndChart1_PivotRefreshClicked() Handles CtlEsodaEksodaPivotAndChart1.PivotRefreshClicked
        ' A refresh from the totals side also reloads the categories and the ledger, so all three
        ' panes show the same data.
        CtlEsodaEksodaCategoriesList1.LoadGridData(False)
        CtlListEsodaEksoda1.RefreshData()
    End Sub

    ''' <summary>
    ''' A change saved in the ledger reloads the pivot and chart.
    ''' </summary>
    Private Sub CtlListEsodaEksoda1_DataUpdated() Handles CtlListEsodaEksoda1.DataUpdated
        CtlEsodaEksodaPivotAndChart1.LoadData()
    End Sub

    ''' <summary>
    ''' Both grid layouts are saved when the control's window handle is destroyed.
    ''' </summary>
    Private Sub ctlEsodaEksodaDashBoard_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        CtlListEsodaEksoda1.SaveControlLayout()
        CtlEsodaEksodaCategoriesList1.SaveControlLayout()
    End Sub

End Class
