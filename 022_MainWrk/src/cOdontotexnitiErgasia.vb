' Loads, inserts, updates and deletes rows of the OdontotexnitiErgasies table for one work item,
' and loads the items that belong to one IDPromithefti. Each statement is built as SQL text, with
' text values passed through DataFunctions.GetStrForSQL and the price through GetDblForSQL.
' Statements run through a cData instance: the base class's objDB for single items, or the
' collection's oDB, which must be set before loading.
Imports DataWrk
Imports DataWrk.DataFunctions
Imports BinLib.cShared
Imports System.Data.SqlClient
Imports System.Data
Imports DataWrk.cData
Public Class cOdontotexnitiErgasia
    Inherits InheritedYliko
    Implements IObjectDataWorks

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' A new ID is taken from objDB.GetNewID before the INSERT, so after the call the object holds
    ''' the key of the stored row.
    ''' </summary>
    Public Sub Insert() Implements IObjectDataWorks.Insert

        Dim objDatafunctions As New DataFunctions

        Me.ID = Me.objDB.GetNewID

        ' Price is written unquoted as a number, while the other columns are quoted text.
        Dim strSQL = "INSERT INTO OdontotexnitiErgasies" & _
                     "(ID,IDPromithefti,Description,Price) " & _
                     "VALUES " & _
                     "('" & DataFunctions.GetStrForSQL(Me.ID) & "','" & _
                     DataFunctions.GetStrForSQL(Me.IDPromithefti) & "','" & _
                     DataFunctions.GetStrForSQL(Me.Description) & "'," & _
                     objDatafunctions.GetDblForSQL(Me.Price) & _
                     ")"

        ExecuteSQL(strSQL)

    End Sub

    ''' <summary>
    ''' Shadows hides the base member of the same name, and the Implements clause makes calls
    ''' through IObjectDataWorks reach this version. It updates the row matched by Me.ID, so the ID
    ''' must come from a load or an insert first.
    ''' </summary>
    Shadows Sub Modify() Implements IObjectDataWorks.Modify
        Dim objDatafunctions As New DataFunctions

        Dim strSQL = "Update OdontotexnitiErgasies " & _
                    "SET IDPromithefti='" & DataFunctions.GetStrForSQL(Me.IDPromithefti) & "'," & _
                    "Description='" & DataFunctions.GetStrForSQL(Me.Description) & "'," & _
                    "Price=" & objDatafunctions.GetDblForSQL(Me.Price) & _
                    " WHERE ID='" & DataFunctions.GetStrForSQL(Me.ID) & "'"

        ExecuteSQL(strSQL)

    End Sub

    Shadows Sub Delete(ByVal strID As String) Implements IObjectDataWorks.Delete

        Dim strSQL As String = "DELETE FROM OdontotexnitiErgasies WHERE ID = '" & DataFunctions.GetStrForSQL(strID) & "'"
        ExecuteSQL(strSQL)

    End Sub

    Shadows Sub LoadObjectWithData(ByVal strID As String) Implements IObjectDataWorks.LoadObjectWithData

        Dim strSQL As String = "SELECT * FROM OdontotexnitiErgasies WHERE ID = '" & DataFunctions.GetStrForSQL(strID) & "'"
        Dim rdr As IDataReader

        Try
            rdr = Me.objDB.GetDataReader(strSQL)
            ' A missing ID raises an exception instead of leaving the object unchanged.
            If Not rdr.Read() Then
                Throw New InvalidOperationException("No row in OdontotexnitiErgasies with ID '" & strID & "'.")
            End If

            ' String.Concat turns a DBNull column into an empty string instead of throwing.
            Me.ID = String.Concat(rdr("ID"))
            Me.IDPromithefti = String.Concat(rdr("IDPromithefti"))
            Me.Description = String.Concat(rdr("Description"))
            Me.Price = String.Concat(rdr("Price"))

        Catch ex As Exception

            Throw ex

        Finally
            ' rdr stays Nothing when GetDataReader throws, so this check keeps Finally from
            ' raising a second exception.
            If rdr IsNot Nothing Then
                rdr.Close()
            End If
        End Try

    End Sub

    Private Shadows Sub ExecuteSQL(ByVal strSQL As String) Implements IObjectDataWorks.ExecuteSQL
        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Uses the cData passed in rather than the object's own, and returns an empty string when the
    ''' ID has no row.
    ''' </summary>
    Public Function GetErgasiasDescription(ByVal strErgasiaID As String, _
                                           ByVal objDB As cData) As String

        Dim strSQL As String = "SELECT Description FROM OdontotexnitiErgasies WHERE ID = '" & DataFunctions.GetStrForSQL(strErgasiaID) & "'"

        Dim rdr As IDataReader
        Try
            rdr = objDB.GetDataReader(strSQL)
            If Not rdr.Read() Then
                Return String.Empty
            End If

            Return String.Concat(rdr("Description"))

        Catch ex As Exception
            Throw ex
        Finally
            If rdr IsNot Nothing Then
                rdr.Close()
            End If
        End Try


    End Function

End Class


Public Class cOdontotexnitiErgasiesCollection
    Inherits CollectionBase

    ''' <summary>
    ''' Must be set through oDB before LoadYlikaInCollection, which reads through it.
    ''' </summary>
    Private ObjDB As DataWrk.cData

    Public Sub Add(ByVal oYliko As cOdontotexnitiErgasia)
        List.Add(oYliko)
    End Sub

    Default Public Property Item(ByVal iIndex As Integer) As cOdontotexnitiErgasia
        Get
            Return CType(List(iIndex), cOdontotexnitiErgasia)
        End Get
        Set(ByVal Value As cOdontotexnitiErgasia)
            List(iIndex) = Value
        End Set
    End Property

    Public Property oDB() As DataWrk.cData
        Get
            Return ObjDB
        End Get
        Set(ByVal value As DataWrk.cData)

            ObjDB = value

        End Set
    End Property

    ''' <summary>
    ''' Replaces the contents with the items whose IDPromithefti matches, ordered by Description.
    ''' Only ID, Description and Price are copied onto each item.
    ''' </summary>
    Public Sub LoadYlikaInCollection(ByVal IDOdontotexniti As String)

        List.Clear()

        Dim strSQL As String = "SELECT * FROM OdontotexnitiErgasies " & _
                                "WHERE IDPromithefti='" & DataFunctions.GetStrForSQL(IDOdontotexniti) & "'" & _
                                " ORDER BY Description ASC"

        Dim rdr As IDataReader

        Try
            rdr = ObjDB.GetDataReader(strSQL)


            Dim objOdontotexnitiErgasia As cOdontotexnitiErgasia

            While rdr.Read

                objOdontotexnitiErgasia = New cOdontotexnitiErgasia

                objOdontotexnitiErgasia.ID = rdr("ID")
                objOdontotexnitiErgasia.Description = rdr("Description")
                objOdontotexnitiErgasia.Price = rdr("Price")


                Me.Add(objOdontotexnitiErgasia)

            End While

        Catch ex As Exception

            Throw ex

        Finally
            ' The reader is closed only when it was opened and is still open.
            If rdr IsNot Nothing AndAlso Not (rdr.IsClosed) Then
                rdr.Close()
            End If
        End Try


    End Sub

End Class
