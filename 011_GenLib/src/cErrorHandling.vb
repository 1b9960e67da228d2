Imports System.Globalization
Imports System.Windows.Forms
Public Class cErrorHandling
    ''' <summary>
    ''' Shows ex.ToString, with its type, message and stack trace, in a modal topmost frmError. The
    ''' subject is the custom message, or a default chosen by whether the UI culture name starts
    ''' with "el".
    ''' </summary>
    Public Sub ShowBadError(ByVal ex As Exception, Optional ByVal strCustomMsg As String = "")
        Dim strErrorSubject As String
        If CultureInfo.CurrentUICulture.Name.StartsWith("el") Then
            strErrorSubject = "Σφάλμα εκτέλεσης"
        Else
            strErrorSubject = "Error"
        End If

        Dim frmGreek As New frmError

        If strCustomMsg = "" Then
            frmGreek.txtErrorSubject.Text = strErrorSubject
        Else
            frmGreek.txtErrorSubject.Text = strCustomMsg
        End If

        frmGreek.txtErrorDescription.Text = ex.ToString
        frmGreek.StartPosition = FormStartPosition.CenterParent
        frmGreek.TopMost = True
        frmGreek.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        frmGreek.Dispose()
    End Sub

    ''' <summary>
    ''' Works like the overload above, but also sets the window title, and its default subject is
    ''' always the Greek text whatever the culture.
    ''' </summary>
    Public Sub ShowBadError(ByVal ex As Exception, ByVal strCustomMsg As String, ByVal frmTitle As String)
        Dim frmGreek As New frmError

        frmGreek.Text = frmTitle

        If strCustomMsg = "" Then
            frmGreek.txtErrorSubject.Text = "Σφάλμα εκτέλεσης"
        Else
            frmGreek.txtErrorSubject.Text = strCustomMsg
        End If

        frmGreek.txtErrorDescription.Text = ex.ToString
        frmGreek.StartPosition = FormStartPosition.CenterParent
        frmGreek.TopMost = True
        frmGreek.ShowDialog()
        frmGreek.Dispose()
    End Sub
End Class
