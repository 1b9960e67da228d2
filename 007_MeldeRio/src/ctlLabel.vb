''' <summary>
''' Stores the label text and, on each assignment, also copies it to the title control's text.
''' </summary>
Public Class ctlLabel

    Private _LabelText As String = "label"
    <System.ComponentModel.Localizable(True)> _
    Public Property LabelText() As String
        Get
            Return Me._LabelText
        End Get
        Set(ByVal value As String)
            Me._LabelText = value
            Me.LabelControlTitle.Text = value
        End Set
    End Property
End Class
