''' <summary>
''' About the program: name, version, the licence's state and the database in use.
''' </summary>
Public Class frmAbout
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' AutoSizeMode Vertical keeps the label 380 wide and lets its height follow the text, so long
    ''' lines wrap instead of widening the dialog.
    ''' </summary>
    Friend lblInfo As New DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClose As New DevExpress.XtraEditors.SimpleButton

    Public Sub New()
        MyBase.New()
        lblInfo.Location = New Point(16, 16)
        lblInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        lblInfo.Size = New Size(380, 150)
        btnClose.SetBounds(300, 180, 95, 25)
        btnClose.Text = rm.GetString("CLOSE")
        Me.Controls.AddRange(New Control() {lblInfo, btnClose})
        Me.ClientSize = New Size(412, 218)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Text = rm.GetString("ABOUT_APP")
        ' With CancelButton set, pressing Esc closes the dialog the same way as clicking Close.
        Me.CancelButton = btnClose
    End Sub

    ''' <summary>
    ''' The constructor leaves the label empty, so this must be called after creating the form. The
    ''' product, version and company lines come first, then a blank line, then the subscription line
    ''' only when PubLicense is set, and then the database path.
    ''' </summary>
    Public Sub FillFormFields()
        Try
            Dim lines As New List(Of String)
            lines.Add(Application.ProductName)
            lines.Add(String.Format(rm.GetString("VERSION_1_PARAM"), Application.ProductVersion))
            lines.Add(Application.CompanyName)
            lines.Add("")
            If PubLicense IsNot Nothing Then
                ' When isTrial is False the If yields an empty string, so two spaces follow the
                ' colon before Enarksi.
                lines.Add(rm.GetString("SUBSCRIPTION_ABOUT_DIALOG") & ": " & If(PubLicense.isTrial, "Trial", "") & " " & CStr(PubLicense.Enarksi) & " - " & CStr(PubLicense.Liksi))
            End If
            lines.Add(PubDatabasePath)
            lblInfo.Text = String.Join(Environment.NewLine, lines.ToArray)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' The shared reference is cleared on close so it does not keep pointing at a closed form.
        PubFrmAbout = Nothing
    End Sub

End Class
