''' <summary>
''' One choice of a group of pictured choices (bone quality, alveolar ridge shape): a radio button
''' that shows the picture its Image is given, with the text under it.
''' </summary>
Public Class ctlRadioImage
    Inherits System.Windows.Forms.RadioButton

    Public Sub New()
        MyBase.New()
        Me.TextImageRelation = TextImageRelation.ImageAboveText
        Me.ImageAlign = ContentAlignment.MiddleCenter
        Me.CheckAlign = ContentAlignment.BottomCenter
    End Sub

End Class
