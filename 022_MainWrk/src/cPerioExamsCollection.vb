' Loads every periodontal exam of one patient into a list of cPerioExam, newest ExamDate first,
' using the cData in oDB, which must be set before loading.
Imports DataWrk
Imports System.Collections.Generic
Imports GenLib.modPublicFunctions
Public Class cPerioExamsCollection
    Inherits CollectionBase

    Private ObjDB As cData

    Public Sub Add(ByVal obj As cPerioExam)
        Me.List.Add(obj)
    End Sub

    Default Public Property Items(ByVal iIndex As Integer) As cPerioExam
        Get
            Return CType(Me.List.Item(iIndex), cPerioExam)
        End Get
        Set(ByVal Value As cPerioExam)
            Me.List.Item(iIndex) = Value
        End Set
    End Property

    Public Property oDB() As cData
        Get
            Return Me.ObjDB
        End Get
        Set(ByVal value As cData)
            Me.ObjDB = value
        End Set
    End Property


    Public Sub LoadObjectsInCollection(ByVal AstheniID As String)
        Dim ds As dsPerio
        Dim ds1 As DataSet
        Dim row As dsPerio.PerioExamsRow
        Dim strSQL As String = "SELECT * FROM PerioExams WHERE AstheniID=" & CInt(AstheniID) & " ORDER BY ExamDate Desc"
        Dim obj As cPerioExam

        Me.List.Clear()
        ds = New dsPerio

        ds1 = Me.ObjDB.GetDataSet(strSQL)
        ' Merging the untyped result into the typed PerioExams table lets each row be read as a
        ' PerioExamsRow.
        ds.PerioExams.Merge(ds1.Tables(0))

        For Each row In ds.PerioExams
            obj = New cPerioExam
            With row
                obj.LoadObjectFromRow(row)
                ' Each exam gets the collection's connection, so it can later Insert, Update or
                ' Delete itself without further setup.
                obj.objDB = Me.oDB
                Add(obj)
            End With

        Next

    End Sub

End Class
