Imports System.Windows.Forms
Imports FirebirdSql.Data.FirebirdClient
Imports MeldeRio

' The ledger (frmEsodaEksoda), opened from the main menu: its entries and its pivot of the amounts.
<Collection("MeldeRio main window")>
Public Class LedgerTests
    Implements IClassFixture(Of MainWrkDatabase)

    ''' <summary>
    ''' The database fixture, shared by every test of this class.
    ''' </summary>
    Private ReadOnly db As MainWrkDatabase

    Public Sub New(ByVal fixture As MainWrkDatabase)
        db = fixture
    End Sub
    ''' <summary>
    ''' Returns the formatted text of every cell of each DataGridView whose parent control is named
    ''' strGrid, row by row. The array is empty when no grid matches, as before the form has loaded.
    ''' </summary>
    Private Shared Function Cells(ByVal frm As Form, ByVal strGrid As String) As String()
        Return MeldeRioSession.AllControls(frm).OfType(Of DataGridView)().Where(Function(g) g.Parent.Name = strGrid).SelectMany(Function(g) g.Rows.Cast(Of DataGridViewRow)()).
            SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)()).Select(Function(c) Convert.ToString(c.FormattedValue)).ToArray()
    End Function
    Private Sub Insert(ByVal strSQL As String, ByVal ParamArray objValues As Object())
        Using objCommand As New FbCommand(strSQL, CType(db.objDB.Connection, FbConnection))
            For i As Integer = 0 To objValues.Length - 1
                objCommand.Parameters.AddWithValue("@p" & i, objValues(i))
            Next
            objCommand.ExecuteNonQuery()
        End Using
    End Sub
    <Fact>
    Public Sub TheLedgerShowsAnEntrysCategoryByItsNameAndThePivotSumsTheAmounts()
        ' A category with ID 4801 and TYPE 1, which the two entries below refer to.
        Insert("INSERT INTO ESODA_EKSODA_CATEGORIES (ID, CATEGORY, TYPE) VALUES (@p0, @p1, 1)", 4801, "Ενοίκιο")
        For Each intID As Integer In {4802, 4803}
            ' Two entries of that category, both dated now: ID 4802 with EKSODA_AMOUNT 120 and ID
            ' 4803 with 230.
            Insert("INSERT INTO ESODA_EKSODA (ID, TRANSACTION_DATE, CATEGORY, ESODA_AMOUNT, EKSODA_AMOUNT, NOTES) VALUES (@p0, CURRENT_TIMESTAMP, 4801, 0, @p1, '')", intID, If(intID = 4802, 120, 230))
        Next
        Using s As New MeldeRioSession(db, Sub() PubObjNINI.Configs("Settings").Set("LoadPatientListOnStartup", False))
            s.Click("BarEsodaEksoda")
            Dim frm As Form = Nothing
            Assert.True(s.WaitFor(Function()
                                      frm = Application.OpenForms.OfType(Of frmEsodaEksoda)().FirstOrDefault()
                                      ' The form counts as loaded once its list grid shows 230,
                                      ' the second entry's amount.
                                      Return frm IsNot Nothing AndAlso Cells(frm, "GridCtlList").Any(Function(t) t.Contains("230"))
                                  End Function), String.Join(" | ", s.Errors))
            ' The category column shows the name "Ενοίκιο" rather than the stored ID 4801.
            Assert.Contains("Ενοίκιο", s.OnUI(Function() Cells(frm, "GridCtlList")))
            ' The pivot grid must show 120 + 230 = 350, formatted with "0.00" in the current
            ' culture, for example "350,00" under a Greek one. The failure message lists the
            ' pivot's cells.
            Assert.True(s.WaitFor(Function() Cells(frm, "Grid").Any(Function(t) t.Contains((350D).ToString("0.00")))), "the pivot shows no sum 350.00: " & String.Join("|", s.OnUI(Function() Cells(frm, "Grid"))))
            Assert.Empty(s.Errors)
        End Using
    End Sub
End Class
