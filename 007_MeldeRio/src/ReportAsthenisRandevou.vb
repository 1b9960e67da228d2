' Re-raises the report's Detail band BeforePrint as the public DetailBeforePrint event, so outside
' code can alter detail output before it prints.
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Control
Partial Public Class ReportAsthenisRandevou

    Public Event DetailBeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Runs InitializeComponent first, so the report is fully built before the container takes
        ' it.
        MyClass.New()
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        RaiseEvent DetailBeforePrint(sender, e)
    End Sub
End Class
