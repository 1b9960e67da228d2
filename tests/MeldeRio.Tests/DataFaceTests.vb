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
End Class
