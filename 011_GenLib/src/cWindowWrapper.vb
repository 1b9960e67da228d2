' Wraps a raw window handle as an IWin32Window, so it can be passed where WinForms expects an
' owner window.
Imports Microsoft.VisualBasic
Public Class cWindowWrapper : Implements System.Windows.Forms.IWin32Window
    Private _hwnd As IntPtr

    Public Sub New(ByVal handle As IntPtr)
        _hwnd = handle
    End Sub

    Public ReadOnly Property Handle() As IntPtr Implements System.Windows.Forms.IWin32Window.Handle
        Get
            Return _hwnd
        End Get
    End Property
End Class
