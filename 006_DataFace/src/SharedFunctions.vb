' Copies table contents from a VistaDB database into a Firebird database for migration. Each
' source table is read whole into a DataTable, and its rows are then inserted into the target
' table found at the same position in the target list.
Imports DataWrk
Imports VistaDB.Provider

Public Module SharedFunctions

#Region "Data Access Functions (migration etc)"

   ''' <summary>
   ''' SourceTables and TargetTables are paired by position: tblCounter picks the target, so the
   ''' second source table is written to TargetTables(1).
   ''' </summary>
   Public Sub CopyTablesFromVistaDB_To_Firebird_Dataset(ByRef SourceDB As cData, ByRef TargetDB As cData, ByRef SourceTables As System.Collections.ArrayList, ByRef TargetTables As System.Collections.ArrayList)
      Dim tblCounter As Integer = 0
      Dim TableName As String

      Try

         For Each TableName In SourceTables
            Dim mDataAdater1 As New VistaDBDataAdapter(String.Format("SELECT * FROM {0}", TableName), SourceDB.Connection)
            ' Rows keep their Added state after Fill, so the Firebird adapter's Update sends each
            ' one as an insert.
            mDataAdater1.AcceptChangesDuringFill = False

            Dim myTable As New DataTable
            mDataAdater1.Fill(myTable)
            mDataAdater1.Dispose()

            If Not myTable Is Nothing Then
               Dim mDataAdapter2 As New FirebirdSql.Data.FirebirdClient.FbDataAdapter(String.Format("SELECT * FROM {0}", TargetTables(tblCounter)), CType(TargetDB.Connection, FirebirdSql.Data.FirebirdClient.FbConnection))
               Dim mCommandBuilder As New FirebirdSql.Data.FirebirdClient.FbCommandBuilder(mDataAdapter2)
               ' Only an insert command is generated, because every row is new in the target.
               mDataAdapter2.InsertCommand = mCommandBuilder.GetInsertCommand
               mDataAdapter2.Update(myTable)
               mDataAdapter2.Dispose()
               mCommandBuilder.Dispose()
               myTable.Dispose()
               tblCounter = tblCounter + 1
            End If

         Next

      Catch ex As Exception
         Throw ex
      End Try

   End Sub

#End Region

End Module
