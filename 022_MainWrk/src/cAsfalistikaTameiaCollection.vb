' Keeps an indexed list of cAsfalistikoTameio objects read from the AsfalistikaTameia table. The
' connection must be given through oDB before LoadAsfalistikaTameiaInCollection runs. That method
' replaces the list contents with one object per row, sorted by Description.
Option Strict On
Public Class cAsfalistikaTameiaCollection
    Inherits CollectionBase

    Private ObjDB As DataWrk.cData

    Public Sub Add(ByVal oAsfalistikoTameio As cAsfalistikoTameio)
        List.Add(oAsfalistikoTameio)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As cAsfalistikoTameio
        Get
            Item = CType(List.Item(iIndex), cAsfalistikoTameio)
        End Get
        Set(ByVal Value As cAsfalistikoTameio)
            List.Item(iIndex) = Value
        End Set
    End Property

    Public Property oDB() As DataWrk.cData
        Get
            Return Me.ObjDB
        End Get
        Set(ByVal Value As DataWrk.cData)
            Me.ObjDB = Value
        End Set
    End Property

    Public Sub LoadAsfalistikaTameiaInCollection()
        List.Clear()
        Dim SQLString As String = "SELECT * FROM AsfalistikaTameia ORDER BY DESCRIPTION ASC"
        Dim DR As IDataReader
        Dim DbCommand As IDbCommand
        Dim AsfalistikoTameio As cAsfalistikoTameio
        Try
            DR = ObjDB.GetDataReader(SQLString, DbCommand)
            While DR.Read
                ' The objects built here get no objDB, so it must be assigned before any of their
                ' database methods are called.
                AsfalistikoTameio = New cAsfalistikoTameio
                ' CStr throws on DBNull, so a row with a null ID or Description ends the load with
                ' an exception, and the objects already added stay in the list.
                AsfalistikoTameio.ID = CStr(DR.Item("ID"))
                AsfalistikoTameio.Description = CStr(DR.Item("Description"))
                ' A DBNull comments column is read as an empty string.
                AsfalistikoTameio.Sxolia = If(IsDBNull(DR.Item("Sxolia")), String.Empty, CStr(DR.Item("Sxolia")))
                Me.Add(AsfalistikoTameio)
            End While
        Catch ex As Exception
            Throw ex
        Finally
            If DR IsNot Nothing AndAlso Not DR.IsClosed Then
                DR.Close()
                DR.Dispose()
            End If
            If DbCommand IsNot Nothing Then DbCommand.Dispose()
        End Try
    End Sub

End Class
