Public Class EsodaEksodaPopupContainer
  Inherits TextBox
  Private initialized As Boolean = False

  Public Sub New()
    MyBase.New()
    MyBase.Font = New Font("Arial", 8.25!, FontStyle.Regular)
  End Sub

  Public Overrides Property Font() As Drawing.Font
    Get
      Return MyBase.Font
    End Get
    Set(ByVal value As Drawing.Font)
      MyBase.Font = value
    End Set
  End Property

  Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
    MyBase.OnPaint(e)
    TextRenderer.DrawText(e.Graphics, Text, Me.Parent.Font, New Point(-2, 1), Color.Black)
    Dim w = TextRenderer.MeasureText(e.Graphics, Text, Me.Parent.Font).Width
    TextRenderer.DrawText(e.Graphics, "tade string", Me.Parent.Font, New Point(-8 + w, 1), Color.Gray)
  End Sub

  Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
    If Not initialized Then
      Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer, True)
      initialized = True
    End If
    MyBase.OnTextChanged(e)
    Invalidate()
  End Sub

End Class
