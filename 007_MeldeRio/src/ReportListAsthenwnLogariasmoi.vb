' Formats the rows and totals of an account-balance list report through BeforePrint handlers,
' which run as each cell prints and read the current row's columns. The name and phone cells are
' filled from several columns, and every handled cell gets a colour from the sign of a balance
' through ChangeColor.
Imports System.Drawing.Printing
Imports GenLib
Public Class ReportListAsthenwnLogariasmoi
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Registering with the container lets the container dispose the report along with its other
    ''' components.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        Me.New()
        Container.Add(Me)

    End Sub

    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The sender is passed as Object to an XRTableCell parameter, so it relies on late-bound
    ''' conversion.
    ''' </summary>
    Private Sub XrTableCellCharges_Payments_Balance_BeforePrint(ByVal sender As Object, ByVal Eventargs As PrintEventArgs) Handles XrTableCellCharges.BeforePrint, XrTableCellPayments.BeforePrint, XrTableCellBalance.BeforePrint
        ChangeColor(sender, Report.GetCurrentColumnValue("BALANCE"))
    End Sub

    Private Sub XrTableCellName_BeforePrint(ByVal sender As Object, ByVal Eventargs As PrintEventArgs) Handles XrTableCellName.BeforePrint
        ' LTrim removes the leading space when EPONIMO is null or empty, so only ONOMA shows.
        Me.XrTableCellName.Text = LTrim(modShared.ConvertDBNull(Of String)(Report.GetCurrentColumnValue("EPONIMO"), "") & " " & modShared.ConvertDBNull(Of String)(Report.GetCurrentColumnValue("ONOMA"), ""))
        ChangeColor(sender, Report.GetCurrentColumnValue("BALANCE"))
    End Sub

    Private Sub XrTableCellPhone_BeforePrint(ByVal sender As Object, ByVal Eventargs As PrintEventArgs) Handles XrTableCellPhone.BeforePrint
        Dim str1() As String = New String() {modShared.ConvertDBNull(Of String)(Report.GetCurrentColumnValue("PERTIL1"), ""), _
                              modShared.ConvertDBNull(Of String)(Report.GetCurrentColumnValue("PERTIL2"), ""), _
                              modShared.ConvertDBNull(Of String)(Report.GetCurrentColumnValue("PERTIL3"), ""), _
                              modShared.ConvertDBNull(Of String)(Report.GetCurrentColumnValue("PERTIL4"), "")}
        Dim str2() As String = New String() {modShared.ConvertDBNull(Of String)(Report.GetCurrentColumnValue("TIL1"), ""), _
                              modShared.ConvertDBNull(Of String)(Report.GetCurrentColumnValue("TIL2"), ""), _
                              modShared.ConvertDBNull(Of String)(Report.GetCurrentColumnValue("TIL3"), ""), _
                              modShared.ConvertDBNull(Of String)(Report.GetCurrentColumnValue("TIL4"), "")}
        XrTableCellPhone.Text = modShared.MakeSearatedString(str2, str1, "", " , ")
        ChangeColor(XrTableCellPhone, Report.GetCurrentColumnValue("BALANCE"))
    End Sub

    ''' <summary>
    ''' Zero gives blue, negative gives black and positive gives red. A NaN value fails all three
    ''' tests, so ForeColor becomes Color.Empty, the Color default.
    ''' </summary>
    Private Sub ChangeColor(ByVal lbl As DevExpress.XtraReports.UI.XRTableCell, ByVal Ypoloipo As Double)
        Dim MyColor As Color
        If Ypoloipo = 0.0 Then
            MyColor = Color.Blue
        ElseIf Ypoloipo < 0 Then
            MyColor = Color.Black
        ElseIf Ypoloipo > 0 Then
            MyColor = Color.Red
        End If
        lbl.ForeColor = MyColor
    End Sub

    Private Sub XrTableCellTotalPayments_BeforePrint(ByVal sender As Object, ByVal Eventargs As PrintEventArgs) Handles XrTableCellTotalCharges.BeforePrint, XrTableCellTotalPayments.BeforePrint, XrTableCellTotalBalance.BeforePrint
        ' All three total cells share one colour from charges minus payments, not from the balance
        ' summary. For example, 500 - 650 = -150 gives black.
        ChangeColor(sender, CDbl(Me.XrTableCellTotalCharges.Summary.GetResult()) - CDbl(Me.XrTableCellTotalPayments.Summary.GetResult()))
    End Sub

End Class
