' Wraps three spin editors, each with a left caption and a right unit label, as one data-bound
' form control. Each label and padding property keeps its own backing value and pushes it into the
' matching child control when set. A change in any spin edit recomputes the highlight state and
' then notifies the parent that data changed. Loading and saving build their column and parameter
' names from the control's Name, so renaming the control changes which fields it reads and writes.
Imports System.ComponentModel

Public Class ctlLabelWithThreeSpinEdits
    ''' <summary>
    ''' The getter returns this field rather than reading the child label, so the setter is what
    ''' keeps the two in step.
    ''' </summary>
    Private _Label1LeftText As String = "label1"
    <Localizable(True)> Public Property Label1LeftText() As String
        Get
            Return _Label1LeftText
        End Get
        Set(ByVal value As String)
            _Label1LeftText = value
            Label1Left.Text = value
        End Set
    End Property

    Private _Label2LeftText As String = "label2"
    <Localizable(True)> Public Property Label2LeftText() As String
        Get
            Return _Label2LeftText
        End Get
        Set(ByVal value As String)
            _Label2LeftText = value
            Label2Left.Text = value
        End Set
    End Property

    Private _Label3LeftText As String = "label3"
    <Localizable(True)> Public Property Label3LeftText() As String
        Get
            Return _Label3LeftText
        End Get
        Set(ByVal value As String)
            _Label3LeftText = value
            Label3Left.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Right-side labels default to a unit text instead of a placeholder caption.
    ''' </summary>
    Private _Label1RightText As String = "mm"
    <Localizable(True)> Public Property Label1RightText() As String
        Get
            Return _Label1RightText
        End Get
        Set(ByVal value As String)
            _Label1RightText = value
            Label1Right.Text = value
        End Set
    End Property

    Private _Label2RightText As String = "mm"
    <Localizable(True)> Public Property Label2RightText() As String
        Get
            Return _Label2RightText
        End Get
        Set(ByVal value As String)
            _Label2RightText = value
            Label2Right.Text = value
        End Set
    End Property

    Private _Label3RightText As String = "mm"
    <Localizable(True)> Public Property Label3RightText() As String
        Get
            Return _Label3RightText
        End Get
        Set(ByVal value As String)
            _Label3RightText = value
            Label3Right.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this also sets the inner table's padding; Padding.Empty gives no inset by default.
    ''' </summary>
    Private _TablePadding As Padding = Padding.Empty
    <Localizable(True)> Public Property TablePading() As Padding
        Get
            Return _TablePadding
        End Get
        Set(ByVal value As Padding)
            _TablePadding = value
            TableLayoutPanel1.Padding = value
        End Set
    End Property

    Private Sub SpinEdit_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged, SpinEdit2.EditValueChanged, SpinEdit3.EditValueChanged
        ' The highlight is recomputed before the notification, so the parent sees the updated
        ' state.
        Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' The control is highlighted when the base says so or when any spin value is nonzero; for
        ' example, values 0, 0 and 2.5 give True even when the base returns False.
        ShouldHighlightControl = MyBase.ShouldHighlightControl() Or _
            SpinEdit1.Value <> Decimal.Zero Or _
            SpinEdit2.Value <> Decimal.Zero Or _
            SpinEdit3.Value <> Decimal.Zero
    End Function

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' The column name is Name plus a suffix, so a control named Width reads Width_SPIN1. A
        ' database null sets EditValue to Nothing, and a missing column makes GetOrdinal throw.
        SpinEdit1.EditValue = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_SPIN1")), Nothing, record(Me.Name & "_SPIN1"))
        SpinEdit2.EditValue = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_SPIN2")), Nothing, record(Me.Name & "_SPIN2"))
        SpinEdit3.EditValue = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_SPIN3")), Nothing, record(Me.Name & "_SPIN3"))
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        GetDataParameters = MyBase.GetDataParameters()

        ' A zero value is sent as Nothing, so zero and empty save alike. Parameter names take an
        ' "@" prefix, such as @Width_SPIN1, and are appended after the base parameters.
        Dim spin1Param As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_SPIN1", If(SpinEdit1.Value = 0, Nothing, SpinEdit1.EditValue))
        GetDataParameters.Add(spin1Param)

        Dim spin2Param As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_SPIN2", If(SpinEdit2.Value = 0, Nothing, SpinEdit2.EditValue))
        GetDataParameters.Add(spin2Param)

        Dim spin3Param As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_SPIN3", If(SpinEdit3.Value = 0, Nothing, SpinEdit3.EditValue))
        GetDataParameters.Add(spin3Param)
    End Function
End Class
