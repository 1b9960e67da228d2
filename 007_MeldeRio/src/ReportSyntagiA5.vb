Public Class ReportSyntagiA5

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Chains to New() so the bands are built before Container.Add registers this report.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
