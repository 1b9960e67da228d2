Imports System.Globalization

Public Class DataFunctions

#Region " Constants "
    Private Const I As String = "'"
    Private Const II As String = "''"
    Private Const BAD_BRAKET_1 As String = "["
    Private Const GOOD_BRAKET_1 As String = "[[]"
    Private Const BAD_SYMBOL_EKATO As String = "%"
    Private Const GOOD_SYMBOL_EKATO As String = "[%]"
    Private Const BAD_SYMBOL_EPI As String = "*"
    Private Const GOOD_SYMBOL_EPI As String = "[*]"
#End Region

#Region " Functions & Subs "
    ''' <summary>
    ''' Date format - yyyy-M-d
    ''' </summary>
    ''' <param name="dateIN">Date to convert</param>
    ''' <returns>string</returns>
    ''' <remarks>NO TESTS</remarks>
    Public Shared Function getMySQLDate(ByVal dateIN As Date) As String
        getMySQLDate = dateIN.ToString("yyyy-M-d")
    End Function
    ''' <summary>
    ''' DateTimeFormat : yyyy-M-d Hh:Mm:Ss
    ''' </summary>
    ''' <param name="dateTimeIN">Date and time to convert</param>
    ''' <returns>String</returns>
    ''' <remarks>NO TESTS</remarks>
    Public Shared Function getMySQLDateAndTime(ByVal dateTimeIN As Date) As String
        Dim strDateAndTime As String = "{0} {1}:{2}:{3}"
        getMySQLDateAndTime = String.Format(strDateAndTime, getMySQLDate(dateTimeIN), dateTimeIN.Hour, dateTimeIN.Minute, dateTimeIN.Second)
    End Function
    ''' <summary>
    ''' Use then you have a Date or null value that has to be passed on the databse
    ''' </summary>
    ''' <param name="strDate">either Null or Date (formated for SQL use)</param>
    ''' <returns>string</returns>
    ''' <remarks>Ok</remarks>
    Public Function GetDateForUseInSQLStatements(ByVal strDate As String) As String
        If strDate.Trim = "" Then
            GetDateForUseInSQLStatements = "Null"
        Else
            GetDateForUseInSQLStatements = "'" & strDate & "'"
        End If
    End Function
    Public Function GetDblForSQL(ByVal strDouble As String) As String
        Return strDouble.Replace(CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator, ".")
    End Function
    Public Function GetStrForLike(ByVal strIN As String) As String
        Dim strOut As String

        strOut = Replace(strIN, I, II)
        strOut = Replace(strOut, BAD_BRAKET_1, GOOD_BRAKET_1)
        strOut = Replace(strOut, BAD_SYMBOL_EKATO, GOOD_SYMBOL_EKATO)
        strOut = Replace(strOut, BAD_SYMBOL_EPI, GOOD_SYMBOL_EPI)

        GetStrForLike = strOut
    End Function
    ''' <summary>
    ''' Protects SQL queries from inbject commands input by users
    ''' </summary>
    ''' <param name="strIN">variables to enter in SQL Statement</param>
    ''' <returns>String safely entered for use by an SQL Statement</returns>
    ''' <remarks></remarks>
    Public Shared Function GetStrForSQL(ByVal strIN As String) As String
        Dim strOut As String

        strOut = Replace(strIN, I, II)

        GetStrForSQL = strOut
    End Function
    ''' <summary>
    ''' Copies tables grom one database to the other
    ''' </summary>
    ''' <param name="source">Connection</param>
    ''' <param name="destination">Connection</param>
    ''' <param name="TablesSource">List of tables to be copier</param>
    ''' <param name="TablesTarget">List of target tables</param>
    ''' <remarks>Tested with PostgrSQL to FireBird | FireBird to PostgreSQL</remarks>
    Public Shared Sub CopyTable(ByVal source As IDbConnection, ByVal destination As IDbConnection, ByRef TablesSource As ArrayList, ByRef TablesTarget As ArrayList, Optional smsg As StatusMsg = Nothing)
        Dim mySQL As String
        Dim cmd, cmdTarget As IDbCommand
        Dim cmdParam As IDbDataParameter
        Dim sourceReader As IDataReader
        Dim dt As DataTable          'Used to map database schema
        Dim drrow As DataRow         'row within the datatable
        Dim i, u As Integer
        Dim tableName As String
        Dim iColumn As Integer

        Beep()
        If smsg IsNot Nothing Then
            smsg(String.Format("{0} > Ok, lets start copying those tables!", Now.ToString))
        End If
        cmd = source.CreateCommand

        i = 0

        Try
            For Each tableName In TablesSource

                If smsg IsNot Nothing Then
                    smsg(String.Format("{0} > Copy table (Begin): {1}", Now.ToString, tableName))
                End If
                'Lets Read Database Schema, it also executes original command
                cmd = source.CreateCommand
                cmd.CommandText = String.Format("SELECT * FROM {0}", tableName)
                sourceReader = cmd.ExecuteReader

                'Let's create new command
                cmdTarget = destination.CreateCommand()
                dt = sourceReader.GetSchemaTable()

                'Generate SQL Command
                mySQL = String.Empty
                'Add params to command
                For Each drrow In dt.Rows
                    If mySQL.Length > 0 Then
                        mySQL = mySQL & ", "
                    End If
                    mySQL = mySQL & "@" & drrow("ColumnName").ToString
                    'Parameters
                    cmdParam = cmdTarget.CreateParameter
                    cmdParam.ParameterName = "@" & drrow("ColumnName").ToString
                    cmdParam.SourceColumn = drrow("ColumnName").ToString
                    cmdTarget.Parameters.Add(cmdParam)
                Next
                'prep command
                cmdTarget.CommandText = String.Format("INSERT INTO {0} ({1}) VALUES ({2})", TablesTarget(i), mySQL.Replace("@", String.Empty), mySQL)
                i += 1
                u = 0
                While sourceReader.Read
                    iColumn = 0
                    For Each cmdParam In cmdTarget.Parameters
                        If sourceReader(cmdParam.SourceColumn) IsNot Nothing AndAlso sourceReader(cmdParam.SourceColumn).GetType Is GetType(String) Then
                            cmdParam.Value = sourceReader.GetString(iColumn)
                        Else
                            cmdParam.Value = sourceReader(cmdParam.SourceColumn)
                        End If
                        iColumn += 1
                    Next
                    cmdTarget.ExecuteNonQuery()
                    u += 1

                    If smsg IsNot Nothing Then
                        smsg(String.Format("Table: {0}, Record {1}", tableName, u.ToString))
                    End If
                End While

                sourceReader.Close()
                sourceReader.Dispose()
                cmdTarget.Dispose()
                cmd.Dispose()
                If smsg IsNot Nothing Then
                    smsg(String.Format("{0} > Copy table (End): {1}", Now.ToString, tableName))
                End If
            Next
            If smsg IsNot Nothing Then
                smsg(String.Format("{0} > Ready!", Now.ToString))
            End If
        Catch ex As System.Exception
            Throw ex
        Finally
            If sourceReader IsNot Nothing Then sourceReader.Dispose()
            If cmdTarget IsNot Nothing Then cmdTarget.Dispose()
            cmd.Dispose()
            Beep()
            Beep()
            Beep()
        End Try
    End Sub

    ''' <summary>
    ''' Checks if application version is compatible with the database version or vice versa
    ''' </summary>
    ''' <param name="ApplicationVersion">Version of the Application</param>
    ''' <param name="ObjDB">Database OBJECT</param>
    ''' <param name="dbVersionFrom">Used to return the start version of database</param>
    ''' <param name="dbVersionUntil">Used to return the lastest version of the database</param>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Shared Function CheckAppAndDBCompatibility(ByVal ApplicationVersion As Version, ByVal ObjDB As cData, ByRef dbVersionFrom As Version, ByRef dbVersionUntil As Version) As Boolean
        Dim sSQL As String = "SELECT * FROM APP_VERSION"
        Dim cmd As IDbCommand
        Dim dr As IDataReader

        Try
            dr = ObjDB.GetDataReader(sSQL, cmd)
            dr.Read()
            dbVersionFrom = New System.Version(dr.Item("VERSION_FROM").ToString)
            dbVersionUntil = New System.Version(dr.Item("VERSION_UNTIL").ToString)
            If ((ApplicationVersion > dbVersionFrom) Or (ApplicationVersion = dbVersionFrom)) And ((ApplicationVersion < dbVersionUntil) Or (ApplicationVersion = dbVersionUntil)) Then
                Return True
            Else
                Return False
            End If
        Catch ex As System.Exception
            Throw ex
        Finally
            If dr IsNot Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If cmd IsNot Nothing Then cmd.Dispose()
        End Try
    End Function
#End Region
    Public Delegate Sub StatusMsg(ByVal msg As String)
End Class

Public Module modDataFunctions
    Public Function getMySQLDate(ByVal dateIN As Date) As String
        Return DataFunctions.getMySQLDate(dateIN)
    End Function
    Public Function getMySQLDateAndTime(ByVal dateTimeIN As Date) As String
        Return DataFunctions.getMySQLDateAndTime(dateTimeIN)
    End Function
End Module
