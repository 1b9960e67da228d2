' Holds a title font and a border style, each pushed to the title label or base control when set.
Imports System.ComponentModel

Public Class ctlYesNoLabelCustom
  ''' <summary>
  ''' Until set, this default is not applied to the label.
  ''' </summary>
  Private _LabelTextFont As New Font("Tahoma", 8.25, FontStyle.Bold)
  <Localizable(True)> _
  Public Property LabelTextFont As Font
    Get
      Return _LabelTextFont
    End Get
    Set(ByVal value As Font)
      _LabelTextFont = value
      LabelControlTitle.Font = value
    End Set
  End Property

  Private _MyBorderStyle As BorderStyle = BorderStyle.None
  Public Property MyBorderStyle As BorderStyle
    Get
      Return _MyBorderStyle
    End Get
    Set(ByVal value As BorderStyle)
      _MyBorderStyle = value
      MyBase.BorderStyle = value
    End Set
  End Property

End Class
