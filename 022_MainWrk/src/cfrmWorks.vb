''' <summary>
''' Sets a form's caption. A new record gets "Title (new text)", or only the new-record text when
''' the title is blank. An existing record always gets "Title (old text)", even when the title is
''' blank, which gives " (old text)".
''' </summary>
Public Class cfrmWorks
    Public Sub SetfrmCaption(ByVal frm As Form, ByVal strTitle As String, ByVal strNewRecordTitle As String, ByVal strOldRecordTitle As String, ByVal NewRecord As Boolean)

        Try

            If NewRecord = True Then
                If strTitle.Trim <> "" Then
                    frm.Text = strTitle & " (" & strNewRecordTitle & ")"
                Else
                    frm.Text = strNewRecordTitle
                End If

            Else
                frm.Text = strTitle & " (" & strOldRecordTitle & ")"

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
End Class
