' Typed list of dash-style choices built on CollectionBase. LoadCollection fills it with one
' cTreatmentWorkDashStyle per style, and each entry carries its own preview image built by
' LoadSampleDash.
Option Strict On
Option Explicit On

Imports System.Drawing

Public Class cTreatmentWorkDashStyleCollection
    Inherits System.Collections.CollectionBase

    Public Sub Add(ByVal oTreatmentDashStyle As cTreatmentWorkDashStyle)
        List.Add(oTreatmentDashStyle)
    End Sub

    ''' <summary>
    ''' Items are stored untyped in List and cast back on read. Add and this setter accept only
    ''' cTreatmentWorkDashStyle, so the DirectCast holds. An index outside 0 to Count-1 throws.
    ''' </summary>
    Public Default Property Item(ByVal iIndex As Integer) As cTreatmentWorkDashStyle
        Get
            Return DirectCast(List.Item(iIndex), cTreatmentWorkDashStyle)
        End Get
        Set(ByVal Value As cTreatmentWorkDashStyle)
            List.Item(iIndex) = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the list from scratch. Because it clears first, repeated calls leave exactly five
    ''' entries in the order Solid, Dot, Dash, DashDot, DashDotDot, so index 0 is Solid and index 4
    ''' is DashDotDot. Each entry pairs the project's TreatmentDashStyle value with the matching
    ''' GDI+ DashStyle used for its sample image.
    ''' </summary>
    Public Sub LoadCollection()

        Dim colBackColor As Color = Color.DarkGray

        List.Clear()

        Dim oCtreatmentDashStyle As New cTreatmentWorkDashStyle
        oCtreatmentDashStyle.Description = "Solid"
        oCtreatmentDashStyle.ID = modEnums.TreatmentDashStyle.Solid
        oCtreatmentDashStyle.LoadSampleDash(Drawing.Drawing2D.DashStyle.Solid)
        Me.Add(oCtreatmentDashStyle)

        ' A new object is created for each entry. Reusing the previous one would add the same
        ' reference again and overwrite its values.
        oCtreatmentDashStyle = New cTreatmentWorkDashStyle
        oCtreatmentDashStyle.Description = "Dot"
        oCtreatmentDashStyle.ID = modEnums.TreatmentDashStyle.Dot
        oCtreatmentDashStyle.LoadSampleDash(Drawing.Drawing2D.DashStyle.Dot)
        Me.Add(oCtreatmentDashStyle)

        oCtreatmentDashStyle = New cTreatmentWorkDashStyle
        oCtreatmentDashStyle.Description = "Dash"
        oCtreatmentDashStyle.ID = modEnums.TreatmentDashStyle.Dash
        oCtreatmentDashStyle.LoadSampleDash(Drawing.Drawing2D.DashStyle.Dash)
        Me.Add(oCtreatmentDashStyle)

        oCtreatmentDashStyle = New cTreatmentWorkDashStyle
        oCtreatmentDashStyle.Description = "DashDot"
        oCtreatmentDashStyle.ID = modEnums.TreatmentDashStyle.DashDot
        oCtreatmentDashStyle.LoadSampleDash(Drawing.Drawing2D.DashStyle.DashDot)
        Me.Add(oCtreatmentDashStyle)

        oCtreatmentDashStyle = New cTreatmentWorkDashStyle
        oCtreatmentDashStyle.Description = "DashDotDot"
        oCtreatmentDashStyle.ID = modEnums.TreatmentDashStyle.DashDotDot
        oCtreatmentDashStyle.LoadSampleDash(Drawing.Drawing2D.DashStyle.DashDotDot)
        Me.Add(oCtreatmentDashStyle)

    End Sub
End Class
