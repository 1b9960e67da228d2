Option Explicit On

Imports System.Drawing

''' <summary>
''' The picture shown for a document that is not an image: a page with the file's extension
''' written on it, 16x16 or, for large, 32x32.
''' </summary>
Public Module modFileIcons

    Public Function getBitmapFromExtension(ByVal strExtension As String, Optional ByVal blnLarge As Boolean = False) As Bitmap
        Dim intSize As Integer = If(blnLarge, 32, 16)
        Dim bmp As New Bitmap(intSize, intSize)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Transparent)
            Dim rctPage As New Rectangle(intSize \ 8, 0, intSize * 3 \ 4, intSize - 1)
            g.FillRectangle(Brushes.White, rctPage)
            g.DrawRectangle(Pens.Gray, rctPage)
            Dim strText As String = If(strExtension, "").TrimStart("."c).ToUpperInvariant()
            If strText.Length > 3 Then strText = strText.Substring(0, 3)
            Using fnt As New Font(FontFamily.GenericSansSerif, intSize / 5.0F, FontStyle.Bold, GraphicsUnit.Pixel)
                Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    g.DrawString(strText, fnt, Brushes.DarkBlue, rctPage, sf)
                End Using
            End Using
        End Using
        Return bmp
    End Function

End Module
