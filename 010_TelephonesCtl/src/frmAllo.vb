''' <summary>
''' Collects a description and, on confirm, passes it to the assigned TelephonesCtl through
''' SetLabelText, then closes. The confirm button is enabled only while the text is not blank, and
''' the window title mirrors the typed text.
''' </summary>
Public Class frmAllo

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#Region "Variables"

    ''' <summary>
    ''' Stays Nothing until a caller assigns myTelephonesCtl, which must happen before the user
    ''' confirms.
    ''' </summary>
    Private mo_myTelephonesCtl As TelephonesCtl = Nothing

#End Region

#Region "Properties"

    Public Property myTelephonesCtl() As TelephonesCtl
        Get
            myTelephonesCtl = mo_myTelephonesCtl
        End Get
        Set(ByVal value As TelephonesCtl)
            mo_myTelephonesCtl = value
        End Set
    End Property

#End Region

#Region "Events"


    Private Sub btnKataxwrisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKataxwrisi.Click

        myTelephonesCtl.SetLabelText(txtPerigrafi.Text)
        Me.Close()

    End Sub

    Private Sub btnAkyrwsi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAkyrwsi.Click

        Me.Close()

    End Sub

    Private Sub txtPerigrafi_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPerigrafi.TextChanged

        ' Whitespace-only input such as "   " counts as empty, while any other input sets the
        ' title to the untrimmed text.
        If txtPerigrafi.Text.Trim() = "" Then

            btnKataxwrisi.Enabled = False
            Me.Text = ""

        Else

            btnKataxwrisi.Enabled = True
            Me.Text = txtPerigrafi.Text

        End If


    End Sub
#End Region

End Class
