''' <summary>
''' The patient's history, one tab per history: medical, dental, periodontal, peri-implant and
''' periodontal risk. Each tab is a ctlIstoriko* control that loads and saves its own table row.
''' </summary>
Public Class ctlIstorikoAstheni
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public Event DataChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Friend XtraTabControl1 As New DevExpress.XtraTab.XtraTabControl
    Friend WithEvents CtlIstorikoIatriko As New ctlIstorikoIatrikoVold
    Friend WithEvents CtlIstorikoOdontiatriko As New ctlIstorikoOdontiatrikoVold
    Friend WithEvents CtlIstorikoPerio As New ctlIstorikoPerio
    Friend WithEvents CtlIstorikoPeriemfytevmatiko As New ctlIstorikoPeriemfytevmatiko
    Friend WithEvents CtlIstorikoPerioRisk As New ctlIstorikoPerioRisk

    Private m_Asthenis As MainWrk.cAsthenis

    Public Sub New()
        MyBase.New()
        XtraTabControl1.Dock = DockStyle.Fill
        Me.Dock = DockStyle.Fill
        AddPage("Ιατρικό", CtlIstorikoIatriko)
        AddPage("Οδοντιατρικό", CtlIstorikoOdontiatriko)
        AddPage("Περιοδοντικό", CtlIstorikoPerio)
        AddPage("Περιεμφυτευματικό", CtlIstorikoPeriemfytevmatiko)
        AddPage("Περιοδοντικός κίνδυνος", CtlIstorikoPerioRisk)
        Me.Controls.Add(XtraTabControl1)
    End Sub

    Private Sub AddPage(ByVal Caption As String, ByVal ctl As ctlIstorikoBase)
        Dim page As New DevExpress.XtraTab.XtraTabPage
        page.Text = Caption
        page.AutoScroll = True
        ctl.Dock = DockStyle.Fill
        page.Controls.Add(ctl)
        XtraTabControl1.TabPages.Add(page)
    End Sub

    Private ReadOnly Property Histories() As ctlIstorikoBase()
        Get
            ' Tab order, and the order Asthenis loads and Save saves the panels. A panel missing
            ' from this array is shown but never loaded or saved.
            Return New ctlIstorikoBase() {CtlIstorikoIatriko, CtlIstorikoOdontiatriko, CtlIstorikoPerio, CtlIstorikoPeriemfytevmatiko, CtlIstorikoPerioRisk}
        End Get
    End Property

    ''' <summary>The patient whose histories are shown; setting it loads every tab.</summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property Asthenis() As MainWrk.cAsthenis
        Get
            Return m_Asthenis
        End Get
        Set(ByVal value As MainWrk.cAsthenis)
            m_Asthenis = value
            For Each ctl As ctlIstorikoBase In Histories
                ' The base setter reloads a panel at once only if it is already created. Otherwise
                ' the panel loads when its own Load event fires.
                ctl.Asthenis = value
            Next
        End Set
    End Property

    ''' <summary>Saves every history with unsaved changes; True when one was saved.</summary>
    Public Function Save() As Boolean
        Dim blnSaved As Boolean = False
        Try
            For Each ctl As ctlIstorikoBase In Histories
                ' Save is called before Or, and Or does not short-circuit, so every dirty panel is
                ' saved. For example, if the first panel saves (True) and a later one hits a
                ' concurrency conflict (False), the result stays True.
                If ctl.IsDirty Then blnSaved = ctl.Save() Or blnSaved
            Next
        Catch ex As Exception
            ' An exception skips the remaining panels. The result then reports only the saves made
            ' before it.
            PubObjErr.ShowBadError(ex, "")
        End Try
        Return blnSaved
    End Function

    Private Sub History_DataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtlIstorikoIatriko.DataChanged, CtlIstorikoOdontiatriko.DataChanged, _
        CtlIstorikoPerio.DataChanged, CtlIstorikoPeriemfytevmatiko.DataChanged, CtlIstorikoPerioRisk.DataChanged
        ' Passes on the sender and arguments the panel raised, unchanged, so listeners see the
        ' panel's own sender rather than this control.
        RaiseEvent DataChanged(sender, e)
    End Sub

End Class
