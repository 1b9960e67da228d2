''' <summary>
''' A caption followed by a combo box whose width follows the control's width.
''' </summary>
Public Class ctlDynamicLabelCombo
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' The caption is docked to the left and sizes itself to its text horizontally, so the combo
    ''' box gets whatever width remains.
    ''' </summary>
    Public LabelControlTitle As New DevExpress.XtraEditors.LabelControl
    Public ComboBoxEdit As New DevExpress.XtraEditors.ComboBoxEdit

    Public Sub New()
        MyBase.New()
        LabelControlTitle.Dock = DockStyle.Left
        LabelControlTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        ComboBoxEdit.Dock = DockStyle.Fill
        ' The combo box goes in before the caption because WinForms docks the last-added control
        ' first: the caption takes its left strip, then Fill gives the combo box the rest.
        Me.Controls.Add(ComboBoxEdit)
        Me.Controls.Add(LabelControlTitle)
    End Sub

    ''' <summary>
    ''' Writes go straight to the caption, so a longer text widens the caption and narrows the combo
    ''' box.
    ''' </summary>
    Public Property LableText() As String
        Get
            Return LabelControlTitle.Text
        End Get
        Set(ByVal value As String)
            LabelControlTitle.Text = value
        End Set
    End Property

End Class
