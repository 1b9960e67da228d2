''' <summary>
''' A number box followed by a label that states what the number is counted against ("of 96").
''' LabelValue keeps that number for the caller's arithmetic.
''' </summary>
Public Class ctlSpinWithLabel
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public Event EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Public WithEvents SpinEdit As New DevExpress.XtraEditors.SpinEdit
    Public LabelControl As New DevExpress.XtraEditors.LabelControl

    Public Property LabelValue() As Decimal

    Public Sub New()
        MyBase.New()
        SpinEdit.Location = New Point(0, 0)
        SpinEdit.Size = New Size(60, 20)
        LabelControl.Location = New Point(66, 3)
        Me.Controls.Add(SpinEdit)
        Me.Controls.Add(LabelControl)
        Me.Size = New Size(160, 22)
    End Sub

    Public Property SpinEditValue() As Decimal
        Get
            Return SpinEdit.Value
        End Get
        Set(ByVal value As Decimal)
            SpinEdit.Value = value
        End Set
    End Property

    Private Sub SpinEdit_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit.EditValueChanged
        RaiseEvent EditValueChanged(Me, e)
    End Sub

End Class
