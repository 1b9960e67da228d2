Public Class ReportGnwmatefsi

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        ' The container disposes this report when it is itself disposed.
        Container.Add(Me)
    End Sub

    Public Sub New()
        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub

End Class
