' A user control whose LabelText property stores a caption string and pushes each newly set value
' onto the Label1 control shown on screen.
Imports System.ComponentModel

Public Class ctlA
#Region "private"
    <EditorBrowsable(EditorBrowsableState.Always)> _
    <Browsable(True)> _
     <Localizable(True)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
     <DefaultValue("dafaultLabel")> Dim _LabelText As String = "label"
#End Region

    Public Property LabelText() As String
        Get
            Return _LabelText
        End Get
        Set(value As String)
            _LabelText = value
            ' The getter reads the field rather than Label1, so the two stay in step only through
            ' this setter; the initial "label" value is not copied to Label1 until the property is
            ' assigned.
            Me.Label1.Text = value
        End Set
    End Property
End Class
