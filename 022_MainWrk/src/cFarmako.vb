Option Explicit On

Imports DataWrk

''' <summary>
''' Drug record in the Farmaka table. The objDB property must be set before any data method is
''' called, and Sxolia is stored in the Simioseis column.
''' </summary>
Public Class cFarmako
    Implements IObjectDataWorks

#Region "Properties"
    Private mstrID As String
    Public Property ID() As String
        Get
            Return mstrID
        End Get
        Set(ByVal value As String)
            mstrID = value
        End Set
    End Property

    Private mstrDescription As String
    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal value As String)
            mstrDescription = value
        End Set
    End Property

    Private mstrSxolia As String
    Public Property Sxolia() As String
        Get
            Return mstrSxolia
        End Get
        Set(ByVal value As String)
            mstrSxolia = value
        End Set
    End Property

    Private mstrDosologia As String
    Public Property Dosologia() As String
        Get
            Return mstrDosologia
        End Get
        Set(ByVal value As String)
            mstrDosologia = value
        End Set
    End Property

#End Region

#Region "Functions"
    ''' <summary>
    ''' Returns Description, so a list or combo box holding these objects shows the description.
    ''' </summary>
    Public Overrides Function ToString() As String

        Return mstrDescription

    End Function
#End Region

#Region "Public Functions"
    ''' <summary>
    ''' The new ID is taken from objDB.GetNewID and written as a quoted literal.
    ''' </summary>
    Public Sub Insert() Implements IObjectDataWorks.Insert
        Dim dfCleanData As DataFunctions = New DataFunctions
        ID = objDB.GetNewID
        Dim strSQL As String = "INSERT INTO Farmaka(ID,Description,Simioseis,Dosologia) VALUES ('" & _
                                ID & "','" & _
                                dfCleanData.GetStrForSQL(Description) & "','" & _
                                dfCleanData.GetStrForSQL(Sxolia) & "','" & _
                                dfCleanData.GetStrForSQL(Dosologia) & "')"

        ExecuteSQL(strSQL)

    End Sub

    ''' <summary>
    ''' Updates the row with the current ID; the ID is placed unquoted and not passed through SqlId.
    ''' </summary>
    Public Sub Modify() Implements IObjectDataWorks.Modify
        Dim dfCleanData As DataFunctions = New DataFunctions
        Dim strSQL As String = "Update Farmaka SET " & _
                                "Description='" & dfCleanData.GetStrForSQL(Description) & "'," & _
                                "Simioseis='" & dfCleanData.GetStrForSQL(Sxolia) & "'," & _
                                "Dosologia='" & dfCleanData.GetStrForSQL(Dosologia) & "' WHERE ID=" & ID

        ExecuteSQL(strSQL)

    End Sub

    ''' <summary>
    ''' Deletes by the argument, not by the current ID; SqlId throws for non-numeric text before any
    ''' SQL runs.
    ''' </summary>
    Public Sub Delete(ByVal strID As String) Implements IObjectDataWorks.Delete
        Dim strSQL As String = "DELETE FROM Farmaka WHERE ID = " & SqlId(strID)

        ExecuteSQL(strSQL)

    End Sub

    ''' <summary>
    ''' Loads each row into this same object, clears Sxolia and saves it with Modify, so afterwards
    ''' the object holds the last row read. The outer reader stays open while each Modify runs.
    ''' </summary>
    Public Sub DeleteAllNotes()
        Dim rs As IDataReader
        Dim strSQL As String = "SELECT * FROM Farmaka"

        Try
            rs = objDB.GetDataReader(strSQL)

            Do While rs.Read

                LoadObjectWithData(rs("ID") & "")
                Sxolia = ""
                Modify()

            Loop
        Catch ex As Exception
            Throw ex
        Finally
            If rs IsNot Nothing Then rs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' SqlId normalises the ID before the query; "&amp; """ turns null columns into empty strings,
    ''' and a missing row makes the first Item access throw.
    ''' </summary>
    Public Sub LoadObjectWithData(ByVal strID As String) Implements IObjectDataWorks.LoadObjectWithData


        Dim rs As IDataReader
        Dim strSQL As String = "SELECT * FROM Farmaka WHERE ID = " & SqlId(strID)

        Try
            rs = objDB.GetDataReader(strSQL)

            rs.Read()

            ID = rs.Item("ID") & ""
            Sxolia = rs.Item("Simioseis") & ""
            Description = rs.Item("Description") & ""
            Dosologia = rs.Item("Dosologia") & ""

        Catch ex As Exception
            Throw ex
        Finally
            If rs IsNot Nothing Then rs.Close()
        End Try

    End Sub

    ''' <summary>
    ''' NumberStyles.Integer allows surrounding spaces and a leading sign, so " +007 " becomes "7";
    ''' text that is not a whole number throws FormatException, and a value outside the Long range
    ''' throws OverflowException.
    ''' </summary>
    Private Shared Function SqlId(ByVal Value As String) As String
        Return Long.Parse(Value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region

#Region "IObjectDataWorks Implementation"
    Private mobjDB As cData
    Public Property objDB() As cData
        Get
            Return mobjDB
        End Get
        Set(ByVal value As cData)
            mobjDB = value
        End Set
    End Property

    ''' <summary>
    ''' Rethrows any failure from objDB.ExecuteSQL to the caller.
    ''' </summary>
    Private Sub ExecuteSQL(ByVal strSQL As String) Implements IObjectDataWorks.ExecuteSQL
        Try
            objDB.ExecuteSQL(strSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

End Class
