' A user control that pairs two spin editors, each with a text label on its left and right, and
' binds both numbers to a database record. The label-text and padding properties keep a backing
' field and push each new value straight to the matching child control. When either spin value
' changes, the control recomputes its highlight state and then notifies its parent. LoadData and
' GetDataParameters each call the base class first and then handle the two columns or parameters
' named after the control plus "_SPIN1" and "_SPIN2".
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository, DevExpress.XtraEditors, DevExpress.XtraEditors.Controls

Public Class ctlLabelWithTwoSpinEdits

    ''' <summary>
    ''' These defaults reach the labels only when the matching property setter runs.
    ''' </summary>
    Private _Label1LeftText As String = "label1" ' Default value
    Private _Label2LeftText As String = "label2" ' Default value
    Private _Label1RightText As String = "mm" ' Default value
    Private _Label2RightText As String = "mm" ' Default value
    Private _TablePadding As Padding = System.Windows.Forms.Padding.Empty 'Default value

    <Localizable(True)>
    Public Property Label1LeftText As String
        Get
            Return _Label1LeftText
        End Get
        Set(ByVal value As String)
            _Label1LeftText = value
            Label1Left.Text = value ' Use DevExpress's Text property
        End Set
    End Property

    <Localizable(True)>
    Public Property Label2LeftText As String
        Get
            Return _Label2LeftText
        End Get
        Set(ByVal value As String)
            _Label2LeftText = value
            Label2Left.Text = value ' Use DevExpress's Text property
        End Set
    End Property

    <Localizable(True)>
    Public Property Label1RightText As String
        Get
            Return _Label1RightText
        End Get
        Set(ByVal value As String)
            _Label1RightText = value
            Label1Right.Text = value ' Use DevExpress's Text property
        End Set
    End Property

    <Localizable(True)>
    Public Property Label2RightText As String
        Get
            Return _Label2RightText
        End Get
        Set(ByVal value As String)
            _Label2RightText = value
            Label2Right.Text = value ' Use DevExpress's Text property
        End Set
    End Property

    ''' <summary>
    ''' The setter forwards the value to TableLayoutPanel1.Padding, so the inner table's padding
    ''' follows the property.
    ''' </summary>
    <Localizable(True)>
    Public Property TablePading As Padding
        Get
            Return _TablePadding
        End Get
        Set(ByVal value As Padding)
            _TablePadding = value
            Me.TableLayoutPanel1.Padding = value
        End Set
    End Property

    Private Sub SpinEdit_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit1.EditValueChanged, SpinEdit2.EditValueChanged
        ' The highlight flag is recomputed before the parent is notified.
        Me.Highlighted = Me.ShouldHighlightControl()
        Me.NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' The control is highlighted if the base check passes or if either value is nonzero; for
        ' example, values 0 and 2.5 give True.
        Return MyBase.ShouldHighlightControl Or
                    Me.SpinEdit1.Value <> 0 Or
                    Me.SpinEdit2.Value <> 0
    End Function

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' The reader must expose columns named after the control, such as "ctlGap_SPIN1"; a DBNull
        ' column sets EditValue to Nothing.
        Me.SpinEdit1.EditValue = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_SPIN1")), Nothing, record.Item(Me.Name & "_SPIN1"))
        Me.SpinEdit2.EditValue = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_SPIN2")), Nothing, record.Item(Me.Name & "_SPIN2"))
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim retList As List(Of IDbDataParameter) = MyBase.GetDataParameters
        ' A value of zero is sent as Nothing, so a control named "ctlGap" with 0 yields
        ' "@ctlGap_SPIN1" with no value.
        Dim Param1 As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_SPIN1", If(Me.SpinEdit1.Value = 0, Nothing, Me.SpinEdit1.EditValue))
        retList.Add(Param1)
        Dim Param2 As New FirebirdSql.Data.FirebirdClient.FbParameter("@" & Me.Name & "_SPIN2", If(Me.SpinEdit2.Value = 0, Nothing, Me.SpinEdit2.EditValue))
        retList.Add(Param2)
        Return retList
    End Function

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
End Class
