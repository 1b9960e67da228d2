' The Firebird face of 006 turns the program's generic SQL pieces into Firebird syntax.
Public Class DataFaceTests

    <Fact>
    Public Sub FirebirdFaceWritesFirebirdSyntax()
        Dim face As DataWrk.IDBFace = New DataFace.Firebird_DBFace
        Assert.Equal("EXTRACT(YEAR FROM DATE_IN)", face.GetFunc(DataWrk.IDBFace.FUNC.YEAR, "DATE_IN"))
        Assert.Equal("EXTRACT(DAY FROM DATE_IN)", face.GetFunc(DataWrk.IDBFace.FUNC.DAY, "DATE_IN"))
        Assert.Equal("FIRST", face.GetClause(DataWrk.IDBFace.CLAUSE.FIRST))
        Assert.Equal("1", face.GetBool(True))
        Assert.Equal("0", face.GetBool(False))
        Assert.Equal("""ORDER""", face.UseReservedKeywordForSQL("ORDER"))
    End Sub

    ' A table that cannot be copied stops the move from the old database with its error, rather
    ' than returning as if every table had been copied (here the old engine can't be opened).
    <Fact>
    Public Sub ATableCopyThatFailsReportsItsError()
        Dim objSource As New DataWrk.cData With {.Connection = New VistaDB.Provider.VistaDBConnection("Data Source=old.vdb3")}
        Dim objTarget As New DataWrk.cData
        Dim objTables As New System.Collections.ArrayList From {"PATIENTS"}
        Assert.Throws(Of NotSupportedException)(Sub() DataFace.SharedFunctions.CopyTablesFromVistaDB_To_Firebird_Dataset(objSource, objTarget, objTables, objTables))
    End Sub
End Class
