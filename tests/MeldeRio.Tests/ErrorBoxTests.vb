Imports System.Globalization
Imports System.Threading
Imports System.Windows.Forms

' The error box of GenLib (011 frmError) opens through cErrorHandling.ShowBadError, laid out and
' labelled from its resources (Greek, and English from the satellite), with the error's text in it.
' The box is modal; a timer on the same thread reads it and closes it.
Public Class ErrorBoxTests

    ''' <summary>
    ''' Shows the error box for ex under the given UI culture and returns each top-level control's
    ''' Name mapped to its Text. "$this" holds the box's caption, and "unsized" holds the name of a
    ''' control with no width or height.
    ''' </summary>
    Private Shared Function ShowAndRead(ByVal culture As String, ByVal ex As Exception) As Dictionary(Of String, String)
        Dim seen As New Dictionary(Of String, String)
        Dim failure As Exception = Nothing
        ' ShowBadError blocks while the modal box is open, so it runs on its own thread. That
        ' thread also carries the chosen culture, leaving the test thread's culture unchanged.
        Dim ui As New Thread(
            Sub()
                Try
                    Thread.CurrentThread.CurrentUICulture = New CultureInfo(culture)
                    ' A Windows Forms timer ticks on the message loop of the thread that owns it.
                    ' The modal box runs that loop, so the handler runs while ShowBadError is
                    ' still waiting.
                    Using tmr As New System.Windows.Forms.Timer With {.Interval = 200}
                        AddHandler tmr.Tick,
                            Sub()
                                For Each f As Form In Application.OpenForms
                                    If TypeOf f Is GenLib.frmError Then
                                        ' The timer is stopped first, so a later tick cannot read
                                        ' the box again while it is closing.
                                        tmr.Stop()
                                        seen("$this") = f.Text
                                        For Each c As Control In f.Controls
                                            seen(c.Name) = c.Text
                                            If c.Width <= 0 OrElse c.Height <= 0 Then seen("unsized") = c.Name
                                        Next
                                        ' Closing the box ends its modal loop, so ShowBadError
                                        ' returns and the thread can finish.
                                        f.Close()
                                        Exit For
                                    End If
                                Next
                            End Sub
                        tmr.Start()
                        Dim errors As New GenLib.cErrorHandling
                        errors.ShowBadError(ex, "")
                    End Using
                Catch e As Exception
                    ' An exception on this thread is kept here so that the test thread can report
                    ' it after Join.
                    failure = e
                End Try
            End Sub)
        ' The thread is a background thread, so a box that never closes does not keep the test
        ' process alive.
        ui.IsBackground = True
        ' Windows Forms needs a single-threaded apartment on the thread that shows forms.
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ' Join returns False if the box is still open after 60 seconds, which fails the test.
        Assert.True(ui.Join(60000), "the error box did not close")
        Assert.Null(failure)
        Return seen
    End Function

    <Fact>
    Public Sub ShowBadErrorOpensTheErrorBoxWithTheErrorsText()
        Dim ex As Exception
        ' The exception is thrown and caught so that it carries a stack trace, as an error raised
        ' by the program does.
        Try
            Throw New InvalidOperationException("Ο πίνακας ASTHENEIS δεν βρέθηκε")
        Catch e As Exception
            ex = e
        End Try

        Dim greek = ShowAndRead("el-GR", ex)
        Assert.Equal("Σφάλμα", greek("$this"))
        Assert.Equal("Σφάλμα εκτέλεσης", greek("txtErrorSubject"))
        Assert.Contains("Ο πίνακας ASTHENEIS δεν βρέθηκε", greek("txtErrorDescription"))
        Assert.Equal("Κλείσιμο", greek("Button1"))
        Assert.NotEqual("", greek("Label1"))
        Assert.False(greek.ContainsKey("unsized"))

        ' The same exception is shown again under en-US. The labels must then come out in English,
        ' and the description must name the exception's type.
        Dim english = ShowAndRead("en-US", ex)
        Assert.Equal("Error", english("$this"))
        Assert.Equal("Error", english("txtErrorSubject"))
        Assert.Contains("InvalidOperationException", english("txtErrorDescription"))
        Assert.Equal("Close", english("Button1"))
    End Sub
End Class
