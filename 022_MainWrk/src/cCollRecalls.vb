Option Explicit On

Imports DataWrk

''' <summary>
''' Typed list of cRecall objects built on CollectionBase; Load replaces the contents with the
''' recalls of one host, and the cData given to the constructor is passed on to every recall that
''' Load creates.
''' </summary>
Public Class cCollRecalls
    Inherits CollectionBase

    ''' <summary>
    ''' Load writes the numeric value of the host (1, 2 or 3) straight into the SQL text as the HOST
    ''' filter.
    ''' </summary>
    Public Enum Hosts
        Asthenis = 1
        Oikogenia = 2
        Epixirisi = 3
    End Enum

    Private objDB As cData

    Public Sub Add(ByVal oRecall As cRecall)

        List.Add(oRecall)

    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As cRecall
        Get
            Return DirectCast(List(iIndex), cRecall)
        End Get
        Set(ByVal value As cRecall)
            List(iIndex) = value
        End Set
    End Property

    ''' <summary>
    ''' Removes only the first recall whose ID equals the given string; Exit For also ends the loop
    ''' right after the list changes, and an ID that is not found leaves the list as it is.
    ''' </summary>
    Public Sub Remove(ByVal strRecallID As String)
        For Each oRecall As cRecall In List
            If oRecall.ID = strRecallID Then
                List.Remove(oRecall)
                Exit For
            End If

        Next
    End Sub

    ''' <summary>
    ''' The list is cleared before the query runs, so a failed read leaves it empty or partly
    ''' filled; CLng throws for a non-numeric host ID before any command is executed.
    ''' </summary>
    Public Sub Load(ByVal Host As Hosts, ByVal strHostID As String)
        Dim rs As IDataReader
        Dim oRecall As New cRecall(objDB)

        Me.List.Clear()

        ' The host goes into the text as its number, e.g. Hosts.Oikogenia gives "HOST=2", while
        ' the host ID is sent as the @HOST_ID parameter.
        Dim strSQL As String = "SELECT * FROM Recalls WHERE " + _
                                objDB.DBFace.UseReservedKeywordForSQL("HOST") + _
                                "=" + CStr(Host) + " AND HostID=@HOST_ID"
        Dim cmd As IDbCommand

        Try

            cmd = objDB.Connection.CreateCommand()
            cmd.CommandText = strSQL
            objDB.DBFace.AddParameter(cmd, "@HOST_ID", CLng(strHostID))
            rs = cmd.ExecuteReader()

            With rs
                Do While .Read

                    oRecall = New cRecall(objDB)

                    With oRecall
                        .ID = rs.Item("ID")
                        .Host = rs("Host")
                        ' HostID comes from the argument, not from the row.
                        .HostID = strHostID
                        .RecallDate = rs("RecallDate")
                        .RecallNotes = rs.Item("RecallNotes")
                        .Recalled = rs("Recalled")
                    End With

                    Me.Add(oRecall)
                Loop
                .Close()
            End With

        Catch ex As Exception
            Throw ex
        Finally
            ' The reader is closed here only if it is still open, because the normal path has
            ' already closed it inside the With block.
            If rs IsNot Nothing AndAlso Not rs.IsClosed Then rs.Close()
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try

    End Sub

    Public Sub New(ByVal OobjDB As cData)

        objDB = OobjDB

    End Sub

End Class
