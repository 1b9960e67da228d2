Public Class ReportPistopOdontolExetasis

    ''' <summary>
    ''' Also run by New(Container), so every instance gets the designed layout.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

End Class
