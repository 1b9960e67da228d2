' Fills the report's text boxes while it prints, using values from the current data row. The name
' box joins two name columns, and the two date boxes show weekday, short date and long time. The
' Detail band's BeforePrint is re-raised to outside listeners.
Imports GenLib

Public Class ReportAstheneisRandevouGroup

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        Me.New()
        Container.Add(Me)
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub txtOnomatepwnimo_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles txtOnomatepwnimo.BeforePrint
        ' Null columns become empty strings, so a missing Eponimo still leaves a leading space.
        txtOnomatepwnimo.Text = ConvertDBNull(Of String)(Report.GetCurrentColumnValue("Eponimo"), "") & " " & ConvertDBNull(Of String)(Report.GetCurrentColumnValue("Onoma"), "")
    End Sub

    ''' <summary>
    ''' Raised with the Detail band's own sender and arguments each time that band prints.
    ''' </summary>
    Public Event DetailBeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs)
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        RaiseEvent DetailBeforePrint(sender, e)
    End Sub


    Private Sub txtLiksi_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles txtLiksi.BeforePrint
        Dim DBDate As Date = ConvertDBNull(Of Date)(Report.GetCurrentColumnValue("Liksi"), Nothing)
        ' A null column converts to the default Date, which is midnight on 1 January of year 1,
        ' and then the box's text is left untouched.
        If DBDate.Date <> CDate(Nothing).Date Then
            Me.txtLiksi.Text = Format(DBDate, "dddd") & " " & DBDate.Date.ToShortDateString & " , " & Format(DBDate, "Long Time")
        End If
    End Sub

    Private Sub txtEnarksi_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles txtEnarksi.BeforePrint
        Dim DBDate As Date = ConvertDBNull(Of Date)(Report.GetCurrentColumnValue("Enarksi"), Nothing)
        ' Same default-date check as for Liksi.
        If DBDate.Date <> CDate(Nothing).Date Then
            Me.txtEnarksi.Text = Format(DBDate, "dddd") & " " & DBDate.Date.ToShortDateString & " , " & Format(DBDate, "Long Time")
        End If
    End Sub

End Class
