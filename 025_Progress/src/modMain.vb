Public Module modMain

    ''' <summary>
    ''' Started by MeldeRio as "Progress.exe /lang el-GR [/timeout 180000] /showmarquee";
    ''' shows the marquee until MeldeRio kills the process (or the timeout closes it).
    ''' </summary>
    Public Sub Main(ByVal args As String())
        Application.EnableVisualStyles()
        Application.Run(CreateForm(args))
    End Sub

    ''' <summary>Reads the arguments (UI culture, timeout, marquee) into a new marquee form.</summary>
    Public Function CreateForm(ByVal args As String()) As frmWorkingMarquee
        Dim bolShowMarquee As Boolean = False
        Dim intTimeout As Integer = 0
        For i As Integer = 0 To args.Length - 1
            Select Case args(i).TrimStart("/"c, "-"c).ToLower
                Case "lang"
                    If i + 1 < args.Length Then
                        Try
                            Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo(args(i + 1))
                        Catch ex As Globalization.CultureNotFoundException
                        End Try
                    End If
                Case "timeout"
                    If i + 1 < args.Length Then Integer.TryParse(args(i + 1), intTimeout)
                Case "showmarquee"
                    bolShowMarquee = True
            End Select
        Next

        Dim frm As New frmWorkingMarquee
        frm.MarqueeProgressBarControl1.Visible = bolShowMarquee
        If intTimeout > 0 Then frm.tmrTimeout.Interval = intTimeout
        frm.tmrTimeout.Enabled = True
        Return frm
    End Function

End Module
