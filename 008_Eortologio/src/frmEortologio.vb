Imports System.IO

''' <summary>
''' The name-day calendar: the feasts and the note of the chosen day, the days of its month that
''' have any of them (a click on one shows it), and the note of the day editable.
''' </summary>
Public Class frmEortologio
    ''' <summary>
    ''' The host receives each frmEvent value as an Integer through this delegate, and RaiseFrmEvent
    ''' is the only caller.
    ''' </summary>
    Public Delegate Sub frmEortologioEventsDelegate(ByVal frm As frmEortologio, ByVal frmEvent As Integer)
    Public frmEortologioEventsDel As frmEortologioEventsDelegate

    ''' <summary>The host keeps the window's position (MeldeRio sets True).</summary>
    Public OverrideSaveLoad As Boolean
    Public bLoadWindowState As Boolean = True

    ''' <summary>
    ''' Set while code fills the controls, so that the note's TextChanged does not enable Save and a
    ''' selection made in the day list is not sent back into dtpDate.
    ''' </summary>
    Private bFilling As Boolean
    ''' <summary>
    ''' Holds year*12+month of the month last listed, with -1 forcing the first paint; March 2024
    ''' gives 2024*12+3 = 24291.
    ''' </summary>
    Private iPaintedMonth As Integer = -1

    Public Sub btnSaveEnabled(ByVal bEnabled As Boolean)
        btnSave.Enabled = bEnabled
    End Sub

    Public Sub ProgrammerInfo(ByVal bVisible As Boolean)
        lblProgrammer.Visible = bVisible
    End Sub

    Public Sub MoreLink(ByVal bVisible As Boolean)
        lnkMore.Visible = bVisible
    End Sub

    Public Sub SetActiveDate(ByVal dDate As Date)
        dtpDate.Value = dDate
        ' Called directly as well, so the view is refreshed whether or not setting the value
        ' raised dtpDate_ValueChanged.
        FillfrmEortologio(dDate)
    End Sub

    ''' <summary>Reads the colour of each kind of feast from the settings (as frmMore stores them).</summary>
    Public Sub InitColors()
        ' Each colour is stored as its ARGB integer written as text, and the default is the named
        ' colour's ARGB. A stored value that is not numeric makes CInt throw.
        ONOM_COLOR = Color.FromArgb(CInt(PubSettings.Options.GetOption("ONOMASTIKES_COLOR", Color.DarkOrange.ToArgb.ToString)))
        THRI_COLOR = Color.FromArgb(CInt(PubSettings.Options.GetOption("THRISKEFTIKES_COLOR", Color.ForestGreen.ToArgb.ToString)))
        ETHN_COLOR = Color.FromArgb(CInt(PubSettings.Options.GetOption("ETHNIKES_COLOR", Color.RoyalBlue.ToArgb.ToString)))
        PAGO_COLOR = Color.FromArgb(CInt(PubSettings.Options.GetOption("PAGOSMIES_COLOR", Color.Goldenrod.ToArgb.ToString)))
        KINI_COLOR = Color.FromArgb(CInt(PubSettings.Options.GetOption("KINITES_COLOR", Color.ForestGreen.ToArgb.ToString)))
        SIMEI_COLOR = Color.FromArgb(CInt(PubSettings.Options.GetOption("SIMEIWSEIS_COLOR", Color.Sienna.ToArgb.ToString)))
        lblOnomastikes.ForeColor = ONOM_COLOR
        lblThriskeftikes.ForeColor = THRI_COLOR
        lblEthnikes.ForeColor = ETHN_COLOR
        lblPagosmies.ForeColor = PAGO_COLOR
        lblKinites.ForeColor = KINI_COLOR
        lblSimeiwsi.ForeColor = SIMEI_COLOR
    End Sub

    ''' <summary>Lists the days of the chosen month that have a feast or a note.</summary>
    Public Sub PaintMonthDays()
        Dim dActive As Date = dtpDate.Value.Date
        Dim lDays As New List(Of Integer)
        ' Kiniti alone is asked with the year as well as the month. A category that returns
        ' Nothing is skipped.
        For Each arr As Integer() In New Integer()() {PubEortes.Onomastiki.LipsiMonthEortes(dActive.Month), _
                PubEortes.Thriskeftiki.LipsiMonthEortes(dActive.Month), PubEortes.Ethniki.LipsiMonthEortes(dActive.Month), _
                PubEortes.Pagosmia.LipsiMonthEortes(dActive.Month), PubEortes.Simeiwsi.LipsiMonthEortes(dActive.Month), _
                PubEortes.Kiniti.LipsiMonthEortes(dActive.Month, dActive.Year)}
            If arr IsNot Nothing Then lDays.AddRange(arr)
        Next
        bFilling = True
        lstMonthDays.Items.Clear()
        ' Distinct means a day with both a name day and a note is listed once, and the days are
        ' sorted.
        For Each iDay As Integer In lDays.Distinct().OrderBy(Function(d) d)
            ' Days that do not exist in this month are dropped, for example day 30 in February.
            If iDay >= 1 AndAlso iDay <= Date.DaysInMonth(dActive.Year, dActive.Month) Then
                Dim oDay As New GenLib.cGeneralObject(iDay.ToString, New Date(dActive.Year, dActive.Month, iDay).ToString("dd dddd"))
                lstMonthDays.Items.Add(oDay)
                ' This selection happens inside bFilling, so lstMonthDays_SelectedIndexChanged
                ' ignores it.
                If iDay = dActive.Day Then lstMonthDays.SelectedItem = oDay
            End If
        Next
        bFilling = False
        iPaintedMonth = dActive.Year * 12 + dActive.Month
    End Sub

    ''' <summary>Shows the feasts and the note of the given day.</summary>
    Public Sub FillfrmEortologio(ByVal dDate As Date)
        ' Covers the note's assignment below, so the load does not enable Save; Finally clears the
        ' flag even when a lookup fails.
        bFilling = True
        Try
            lblDate.Text = dDate.ToLongDateString()
            With PubEortes
                ' Each LipsiStoixeiwn loads the day's data into its object, and the code then
                ' reads Name from it; Kiniti instead returns an array that may be Nothing.
                .Onomastiki.LipsiStoixeiwn(dDate)
                txtOnomastikes.Text = .Onomastiki.Name
                If Not String.IsNullOrEmpty(.Onomastiki.Paragwga) Then txtOnomastikes.Text &= " (" & .Onomastiki.Paragwga & ")"
                .Thriskeftiki.LipsiStoixeiwn(dDate)
                txtThriskeftikes.Text = .Thriskeftiki.Name
                .Ethniki.LipsiStoixeiwn(dDate)
                txtEthnikes.Text = .Ethniki.Name
                .Pagosmia.LipsiStoixeiwn(dDate)
                txtPagosmies.Text = .Pagosmia.Name
                Dim oKinites As cEortiKiniti() = .Kiniti.LipsiStoixeiwn(dDate)
                txtKinites.Text = ""
                If oKinites IsNot Nothing Then
                    For Each oKiniti As cEortiKiniti In oKinites
                        ' The items are joined with ", ", and each is followed by its Paragwga in
                        ' parentheses when it has one, e.g. "A (B), C".
                        txtKinites.Text &= If(txtKinites.Text = "", "", ", ") & oKiniti.Name
                        If Not String.IsNullOrEmpty(oKiniti.Paragwga) Then txtKinites.Text &= " (" & oKiniti.Paragwga & ")"
                    Next
                End If
                .Simeiwsi.LipsiStoixeiwn(dDate)
                txtSimeiwsi.Text = .Simeiwsi.Name
            End With
            ' The note just loaded matches what is stored, so there is nothing to save.
            btnSave.Enabled = False
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        Finally
            bFilling = False
        End Try
    End Sub

    Private Sub RaiseFrmEvent(ByVal eEvent As frmEvent)
        If frmEortologioEventsDel IsNot Nothing Then frmEortologioEventsDel(Me, eEvent)
    End Sub

    Private Sub frmEortologio_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            ' A first start has no settings file yet: an empty one gives every option its default.
            If pubSettingsFile IsNot Nothing AndAlso Not pubSettingsFile.Exists Then Call New DSEortologio().WriteXml(pubSettingsFile.FullName)
            lblOnomastikes.Text = rm.GetString("NAME_DAY")
            lblThriskeftikes.Text = rm.GetString("RELIGIOUS_HOLIDAY")
            lblEthnikes.Text = rm.GetString("NATIONAL_HOLIDAY")
            lblPagosmies.Text = rm.GetString("WORLD_DAY")
            lblKinites.Text = rm.GetString("MOVABLE_EVENT")
            lblSimeiwsi.Text = rm.GetString("NOTE")
            lblProgrammer.Text = "ver." & GetType(frmEortologio).Assembly.GetName.Version.ToString
            InitColors()
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
        ' Raised outside the Try, so the host gets frmLoad even if the setup above failed.
        RaiseFrmEvent(frmEvent.frmLoad)
    End Sub

    Private Sub frmEortologio_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        RaiseFrmEvent(frmEvent.frmClose)
    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtpDate.ValueChanged
        Try
            ' The list is repainted only when the month or year changes: 15 to 20 March stays at
            ' 24291, while 1 April gives 24292 and repaints.
            If dtpDate.Value.Year * 12 + dtpDate.Value.Month <> iPaintedMonth Then PaintMonthDays()
            FillfrmEortologio(dtpDate.Value.Date)
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub lstMonthDays_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstMonthDays.SelectedIndexChanged
        If bFilling OrElse lstMonthDays.SelectedItem Is Nothing Then Exit Sub
        ' Keeps the year and month and moves to the picked day; the resulting ValueChanged refills
        ' the view.
        dtpDate.Value = New Date(dtpDate.Value.Year, dtpDate.Value.Month, CType(lstMonthDays.SelectedItem, GenLib.cGeneralObject).GetIDAsInteger)
    End Sub

    Private Sub txtSimeiwsi_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSimeiwsi.TextChanged
        If Not bFilling Then btnSave.Enabled = True
    End Sub

    ''' <summary>Stores the note of the chosen day; an emptied note is deleted.</summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Try
            Dim dDate As Date = dtpDate.Value.Date
            With PubEortes.Simeiwsi
                ' Only the day and month are set on the note, with no year.
                .Day = dDate.Day
                .Month = dDate.Month
                .Name = txtSimeiwsi.Text.Trim
                ' After Trim, a note made only of spaces counts as empty and is deleted.
                If .Name = "" Then .Diagrafi() Else .Apothikefsi()
            End With
            btnSave.Enabled = False
            ' Repaints so the day appears in or disappears from the list, then tells the host to
            ' reload.
            PaintMonthDays()
            RaiseFrmEvent(frmEvent.ReloadEvents)
        Catch ex As Exception
            PubErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub lnkMore_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkMore.LinkClicked
        Using frm As New frmMore
            ' frmMore receives this form through CallerFrm; Using disposes it once the modal
            ' dialog closes.
            frm.CallerFrm = Me
            frm.initControls()
            frm.ShowDialog(Me)
        End Using
    End Sub
End Class
