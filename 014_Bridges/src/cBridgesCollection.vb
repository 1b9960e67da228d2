' Keeps a list of cBridge objects loaded from the Bridges table. The database object set through
' oDB runs the load query and is handed to each created bridge, so its own save and delete calls
' work.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DataWrk

Public Class cBridgesCollection
    Inherits System.Collections.CollectionBase

    Dim ObjDB As cData '--Database Class to load objects.

    Public Sub Add(ByVal obj As cBridge)
        List.Add(obj)
    End Sub
    ''' <summary>
    ''' Get returns the stored Object as a cBridge; Set accepts only cBridge values.
    ''' </summary>
    Default Public Property Item(ByVal iIndex As Integer) As cBridge
        Get
            Return (List.Item(iIndex))
        End Get
        Set(ByVal Value As cBridge)
            List.Item(iIndex) = Value
        End Set
    End Property

    Public Property oDB() As cData
        Get
            Return ObjDB
        End Get
        Set(ByVal value As cData)
            ObjDB = value
        End Set
    End Property

    ''' <summary>
    ''' Clears first, so repeated calls replace the list rather than append to it. Without
    ''' LoadHidden, only rows whose BridgeHide equals DBFace.GetBool(False) are read, which lets the
    ''' provider supply its own false literal.
    ''' </summary>
    Public Sub LoadObjectsInCollection(Optional ByVal LoadHidden As Boolean = False)
        Dim Bridge As cBridge

        List.Clear()
        Dim sSQL As String
        If LoadHidden Then
            sSQL = "SELECT * FROM Bridges"
        Else
            sSQL = String.Format("SELECT * FROM Bridges WHERE BridgeHide={0}", ObjDB.DBFace.GetBool(False))
        End If
        Dim oDS As New dsBridges
        Dim dt As DataSet = ObjDB.GetDataSet(sSQL)

        oDS.Bridges.Merge(dt.Tables(0))
        For Each row As dsBridges.BridgesRow In oDS.Bridges
            Bridge = New cBridge
            With row
                Bridge.LoadObjectFromRow(row)
                Bridge.objDB = Me.oDB
                Add(Bridge)
            End With
        Next

    End Sub
    Public Sub New()

    End Sub
End Class
