Imports System
Imports System.Drawing
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.ComponentModel

''' <summary>
''' Clicking marks contacts as filled circles: the left button adds red, any other button blue.
''' Clicking an existing contact whose type matches the button removes it instead.
''' </summary>
Public Class ctlPerioEpafes
    Inherits System.Windows.Forms.Control

    Public Event DataChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    '''  the location on the control of the current mouse pointer. It is used to draw the active contact, so
    '''  that it is highlighted for the user to identify.
    ''' </summary>
    ''' <remarks> </remarks>
    Private _MouseLocation As Point
    Public Property MouseLocation() As Point
        Get
            Return _MouseLocation
        End Get
        Set(ByVal value As Point)
            _MouseLocation = value
        End Set
    End Property

    ''' <summary>
    ''' all the contacts currently marked, both of red and blue color.
    ''' each contact is represented by a PerioContact object. 
    ''' in the most general case, two perioContacts are similar when their center longitude and latitude
    ''' are the same. In a greater technical sense, when they occupy the same space on the UI.
    ''' </summary>
    ''' <remarks></remarks>
    Private _SelectedContacts As List(Of PerioContact)
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedContacts() As List(Of PerioContact)
        Get
            Return _SelectedContacts
        End Get
        Set(ByVal value As List(Of PerioContact))
            _SelectedContacts = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
        SelectedContacts = New List(Of PerioContact)
        ' Every mouse move invalidates the whole control, so double buffering keeps the repaint
        ' from flickering.
        DoubleBuffered = True
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        '   draw all the selected contacts.
        MyBase.OnPaint(e)
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        ' paint the currently selected contacts
        Dim selectedContactBrush As SolidBrush
        Dim tmpContactRect As Rectangle
        For Each contact As PerioContact In SelectedContacts
            selectedContactBrush = New SolidBrush(If(contact.ContactType = PerioContact.PerioContactType.Red, _
                                       Color.Red, Color.Blue))
            Dim diameter As Integer = 10
            Dim cLength As Integer = diameter
            ' Centres a 10 by 10 square on the contact: a contact at (40, 30) gets the rectangle
            ' (35, 25, 10, 10).
            tmpContactRect = New Rectangle(contact.Location.X - CInt(Math.Round(cLength / 2, 0)), _
                                           contact.Location.Y - CInt(Math.Round(cLength / 2, 0)), _
                                           cLength, cLength)
            e.Graphics.FillEllipse(selectedContactBrush, tmpContactRect)
            selectedContactBrush.Dispose()
            ' MouseDown hit-tests against this rectangle, so a contact can only be removed by
            ' clicking after it has been painted once.
            contact.DrawRectangle = tmpContactRect

            ' highlight the currently selected perio contact if any
            ' by explicitly specifying the type of circle we don't need a color check...the mouse over behavior is independent
            ' of the color
            If MouseLocation <> Nothing AndAlso tmpContactRect.Contains(MouseLocation) Then
                Dim mousePen As New Pen(Color.Blue, 3)
                e.Graphics.DrawEllipse(mousePen, tmpContactRect)
                mousePen.Dispose()
            End If
        Next

        ' A Point compared with Nothing is compared with Point.Empty, (0, 0), which here means the
        ' mouse is outside. A pointer at exactly (0, 0) is treated the same.
        If MouseLocation <> Nothing Then
            ' constantly draw a black empty circle where the mouse is moving
            Dim myPen As New Pen(Color.Black, 1)
            Dim diameter As Integer = 10
            Dim myRectangle As New Rectangle(MouseLocation.X - CInt(Math.Round(diameter / 2, 0)), _
                                             MouseLocation.Y - CInt(Math.Round(diameter / 2, 0)), _
                                             diameter, diameter)
            e.Graphics.DrawEllipse(myPen, myRectangle)
            myPen.Dispose()
        End If
    End Sub

    Private Sub ctlPerioEpafes_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        ' check if the currently clicked location on the control belongs to an existing contact
        ' we iterate backwards, because the last (top) contact will probably be smaller (if they overlap)
        ' and thus will be more likely the one clicked upon
        Dim found As Boolean = False
        ' Walks from the newest contact back, so where circles overlap the most recently added one
        ' is removed, and only one per click.
        For i As Integer = SelectedContacts.Count - 1 To 0 Step -1
            If SelectedContacts(i).DrawRectangle.Contains(e.Location) AndAlso SelectedContacts(i).ContactType = PerioContact.GetContactTypeFromMouseButton(e.Button) Then
                ' the user selected an existing contact (probably to remove it), so remove it and exit the loop
                SelectedContacts.RemoveAt(i)
                found = True
                Exit For
            End If
        Next
        If Not found Then
            ' the user selected a free slot to place a new contact
            Dim [cType] As PerioContact.PerioContactType = IIf(e.Button = Windows.Forms.MouseButtons.Left, PerioContact.PerioContactType.Red, PerioContact.PerioContactType.Blue)
            SelectedContacts.Add(New PerioContact(e.Location, [cType]))
        End If
        ' we need to redraw the control with or without the contact
        Me.Invalidate()
        ' Raised on every click, whether a contact was added or removed.
        RaiseEvent DataChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Contacts are separated by "|" and empty entries are skipped. Without clearExisting the
    ''' parsed contacts are appended, so duplicates are kept. An empty string neither repaints nor
    ''' raises DataChanged, even after clearing.
    ''' </summary>
    Public Sub SetSelectedContacts(ByVal strContacts As String, ByVal clearExisting As Boolean)
        If clearExisting Then
            SelectedContacts.Clear()
        End If

        If String.IsNullOrEmpty(strContacts) Then
            '   No contacts selected
        Else
            Dim tmp As String() = strContacts.Split(New String() {"|"}, StringSplitOptions.RemoveEmptyEntries)
            For Each pc As String In tmp
                SelectedContacts.Add(New PerioContact(pc))
            Next
            Me.Invalidate()
            RaiseEvent DataChanged(Me, System.EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Exports all the currently selected contacts into a normalized string, for storage in
    ''' the database or anywhere else.
    ''' </summary>
    ''' <returns>The string representing all the selected contacts. Contacts are delimited by '|'</returns>
    ''' <remarks></remarks>
    Public Overrides Function ToString() As String
        Dim lst As New List(Of String)
        For Each pc As PerioContact In SelectedContacts
            lst.Add(pc.ToString)
        Next
        ' This is the format SetSelectedContacts reads back. No contacts gives an empty string.
        Return String.Join("|", lst.ToArray)
    End Function

    Private Sub ctlPerioEpafes_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        'Updating the new location and re-painting the control.
        '   Point.Empty sets location to an unspecified location, since a point is a structure and cannot be null.

        MouseLocation = Point.Empty
        ' Point.Empty makes OnPaint skip both the pointer circle and the hover ring.
        Me.Invalidate()
    End Sub

    Private Sub ctlPerioEpafes_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        'Updating the new location and re-painting the control.
        MouseLocation = e.Location
        Me.Invalidate()
    End Sub
End Class
