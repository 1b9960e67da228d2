' Builds a small preview bitmap of a GDI+ dash style and keeps it with an ID and display text, so
' a list can show each choice by name and by picture. DashImage stays Nothing until LoadSampleDash
' has been called.
Option Strict On
Option Explicit On

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Image
Imports System.Drawing.Imaging

Public Class cTreatmentWorkDashStyle

    Private mID As modEnums.TreatmentDashStyle
    Private mstrDescription As String
    Private mDashImage As Image

    Public Property ID As modEnums.TreatmentDashStyle
        Get
            Return mID
        End Get
        Set(value As modEnums.TreatmentDashStyle)
            mID = value
        End Set
    End Property

    Public Property Description As String
        Get
            Return mstrDescription
        End Get
        Set(value As String)
            mstrDescription = value
        End Set
    End Property

    Public Property DashImage As Image
        Get
            Return mDashImage
        End Get
        Set(value As Image)
            mDashImage = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces DashImage with a new 20 by 15 bitmap: a dark gray background, a white 1.5-wide line
    ''' in the given style along row 7 from x 1 to 19, and a black one-pixel border.
    ''' </summary>
    Public Sub LoadSampleDash(dashStyle As Drawing2D.DashStyle)

        Dim myImageWidth As Integer = 20
        Dim myImageHeight As Integer = 15
        Dim myBitmap As New Bitmap(myImageWidth, myImageHeight)

        Dim myPen As New System.Drawing.Pen(Color.White)
        myPen.DashStyle = dashStyle
        myPen.Width = 1.5F

        Dim myGraphics As Graphics = Graphics.FromImage(myBitmap)
        Using myBrush As New SolidBrush(Color.DarkGray)
            myGraphics.FillRectangle(myBrush, New Rectangle(0, 0, myImageWidth - 1, myImageHeight - 1))
        End Using
        myGraphics.DrawLine(myPen, 1, 7, myImageWidth - 1, 7)
        Using myBorderPen As New Pen(Color.Black)
            ' The rectangle is 19 by 14, so the outline covers x 0 to 19 and y 0 to 14 and stays
            ' inside the 20 by 15 bitmap.
            myGraphics.DrawRectangle(myBorderPen, New Rectangle(0, 0, myImageWidth - 1, myImageHeight - 1))
        End Using
        myGraphics.Dispose()
        myPen.Dispose()

        mDashImage = myBitmap

    End Sub

    ''' <summary>
    ''' Returns Description, so list and combo controls show the name of the style.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return mstrDescription
    End Function
End Class
