' Shows a text description for the endodontic check together with seven check boxes whose states
' are packed into one integer flags column, named after the control plus "_FLAG1". LoadData
' unpacks that column into the boxes, and GetDataParameters packs the boxes back into a Firebird
' parameter. Any box change recomputes the highlight and notifies the parent.
Imports System.Data
Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' Control που εμφανίζει την περιγραφή για το ενδοστοματικό έλεγχο
''' </summary>
Public Class ctlPeriemfEndostoElegxos
    Inherits ctlLabel

    Private Sub Controls_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chApwleiaProsf.EditValueChanged,
                                             chAkeraia.EditValueChanged,
                                             chApokatastasi.EditValueChanged,
                                             chTeridoniki.EditValueChanged,
                                             chEndoTher.EditValueChanged,
                                             chPeriAlloiwsi.EditValueChanged,
                                             chTestZot.EditValueChanged
        ' The highlight is recomputed before the parent is notified, so it already matches the new
        ' box states when the parent reacts.
        Highlighted = ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Ελέγχει αν πρέπει να γίνει highlight. Αυτό ισχύει αν
    ''' κάποιο από τα check boxes έχει τσεκαριστεί.
    ''' </summary>
    Public Overrides Function ShouldHighlightControl() As Boolean
        ' True when the base label would highlight or when at least one of the seven boxes is
        ' ticked.
        Return MyBase.ShouldHighlightControl _
            Or chAkeraia.Checked _
            Or chApokatastasi.Checked _
            Or chApwleiaProsf.Checked _
            Or chEndoTher.Checked _
            Or chPeriAlloiwsi.Checked _
            Or chTeridoniki.Checked _
            Or chTestZot.Checked
    End Function

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' Each box tests one bit of the same column, and a non-zero masked result ticks it, while
        ' a null column clears every box. For example, a value of 5 ticks chAkeraia (bit 1) and
        ' chApokatastasi (bit 4) and clears the other five.
        chAkeraia.Checked = If(record.IsDBNull(record.GetOrdinal(Name & "_FLAG1")), 0, CInt(record(Name & "_FLAG1")) And 1)
        chApokatastasi.Checked = If(record.IsDBNull(record.GetOrdinal(Name & "_FLAG1")), 0, CInt(record(Name & "_FLAG1")) And 4)
        chApwleiaProsf.Checked = If(record.IsDBNull(record.GetOrdinal(Name & "_FLAG1")), 0, CInt(record(Name & "_FLAG1")) And 8)
        chEndoTher.Checked = If(record.IsDBNull(record.GetOrdinal(Name & "_FLAG1")), 0, CInt(record(Name & "_FLAG1")) And 32)
        chPeriAlloiwsi.Checked = If(record.IsDBNull(record.GetOrdinal(Name & "_FLAG1")), 0, CInt(record(Name & "_FLAG1")) And 64)
        chTeridoniki.Checked = If(record.IsDBNull(record.GetOrdinal(Name & "_FLAG1")), 0, CInt(record(Name & "_FLAG1")) And 2)
        chTestZot.Checked = If(record.IsDBNull(record.GetOrdinal(Name & "_FLAG1")), 0, CInt(record(Name & "_FLAG1")) And 16)
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim result = MyBase.GetDataParameters()
        ' Add the flags
        Dim flags As EndoElegxos = EndoElegxos.DBNull
        If chAkeraia.Checked Then flags = flags Or EndoElegxos.Akeraia
        If chApokatastasi.Checked Then flags = flags Or EndoElegxos.FerounApokatastasi
        If chApwleiaProsf.Checked Then flags = flags Or EndoElegxos.ApwleiaProsfysis
        If chEndoTher.Checked Then flags = flags Or EndoElegxos.EndodontikaTherapevmena
        If chPeriAlloiwsi.Checked Then flags = flags Or EndoElegxos.PeriAlloiwsi
        If chTeridoniki.Checked Then flags = flags Or EndoElegxos.TeridonikiVlavi
        If chTestZot.Checked Then flags = flags Or EndoElegxos.TestZwtikotitas
        Dim val As Object = Nothing
        ' If no box added a member, the value stays Nothing rather than becoming an integer.
        If flags <> EndoElegxos.DBNull Then val = CInt(flags)
        ' The parameter name mirrors the column that LoadData reads.
        Dim param As FbParameter = New FbParameter("@" & Name & "_FLAG1", val)
        result.Add(param)

        Return result
    End Function
End Class
