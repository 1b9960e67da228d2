''' <summary>
''' Holds one patient's history as pairs of public fields, a Boolean flag and a text note for each
''' item, whose names match columns of the Astheneis table exactly. LipsiStixeiwn copies a row the
''' caller supplies into the fields and sets IsLoaded. Metavoli does the reverse: it loads the
''' patient's row by ID through objDB, overwrites every column from the fields, writes the row back
''' and clears DataChanged. objDB is never set inside the class, so the caller must assign it before
''' calling Metavoli. Adding an item means adding a field, a line in each method and a matching
''' column.
''' </summary>
Public Class cIatrikoIstoriko
    ''' <summary>
    ''' Metavoli uses this without a check, so it must be assigned first.
    ''' </summary>
    Public objDB As DataWrk.cData
    ''' <summary>
    ''' Set only by LipsiStixeiwn and never reset here.
    ''' </summary>
    Public IsLoaded As Boolean
    ''' <summary>
    ''' Cleared by Metavoli once the update returns; nothing in this class sets it to True, so the
    ''' code that edits the fields must do that.
    ''' </summary>
    Public DataChanged As Boolean
    ''' <summary>
    ''' First group: fifteen flags here and fifteen matching text fields below, handled as one block
    ''' in both methods.
    ''' </summary>
    Public blnYpertasi As Boolean
    Public blnKardiakes As Boolean
    Public blnPiksis As Boolean
    Public blnLoimodeis As Boolean
    Public blnAlergy As Boolean
    Public blnAsthma As Boolean
    Public blnDiavitis As Boolean
    Public blnThiroidis As Boolean
    Public blnNefra As Boolean
    Public blnEgymosini As Boolean
    Public blnMetamosx As Boolean
    Public blnParakolouth As Boolean
    Public blnFarmaka As Boolean
    Public blnXeirourg As Boolean
    Public blnDiafora As Boolean
    Public txtYpertasi As String
    Public txtKardiakes As String
    Public txtPiksis As String
    Public txtLoimodeis As String
    Public txtAlergy As String
    Public txtAsthma As String
    Public txtDiavitis As String
    Public txtThiroidis As String
    Public txtNefra As String
    Public txtEgymosini As String
    Public txtMetamosx As String
    Public txtParakolouth As String
    Public txtFarmaka As String
    Public txtXeirourg As String
    Public txtDiafora As String
    ''' <summary>
    ''' Second group: eleven flags and eleven text fields, handled as a separate block in both
    ''' methods.
    ''' </summary>
    Public blnVlenog As Boolean
    Public blnKFGD As Boolean
    Public blnAdenes As Boolean
    Public blnOulitida As Boolean
    Public blnPeriodont As Boolean
    Public blnAnapnoi As Boolean
    Public blnSyglisi As Boolean
    Public blnOrthodont As Boolean
    Public blnExeis As Boolean
    Public blnStomatiki As Boolean
    Public blnDiafora2 As Boolean
    Public txtVlenog As String
    Public txtKFGD As String
    Public txtAdenes As String
    Public txtOulitida As String
    Public txtPeriodont As String
    Public txtAnapnoi As String
    Public txtSyglisi As String
    Public txtOrthodont As String
    Public txtExeis As String
    Public txtStomatiki As String
    Public txtDiafora2 As String

    Public Sub Metavoli(ByVal IDAstheni As String)
        Dim strSQL As String
        ' CLng runs before any query, so an ID that is not numeric throws here. For example, "42"
        ' produces WHERE ID=42.
        strSQL = "SELECT * FROM Astheneis WHERE ID=" & _
            CLng(IDAstheni).ToString
        Dim dad As IDataAdapter = objDB.GetDataAdapter(strSQL)
        Dim ds As New DataSet
        ' Brings the table's key information into the DataSet, so the filled row carries its
        ' primary key for the update at the end.
        dad.MissingSchemaAction = MissingSchemaAction.AddWithKey
        dad.Fill(ds)

        ' The ID must exist. With no matching row, Rows(0) throws and nothing is saved.
        Dim dRow As DataRow = ds.Tables(0).Rows(0)
        dRow.Item("ID") = IDAstheni
        ' Every column is overwritten from the fields, so the stored row becomes a full copy of
        ' the object's current state rather than a merge.
        dRow.Item("blnYpertasi") = blnYpertasi
        dRow.Item("blnKardiakes") = blnKardiakes
        dRow.Item("blnPiksis") = blnPiksis
        dRow.Item("blnLoimodeis") = blnLoimodeis
        dRow.Item("blnAlergy") = blnAlergy
        dRow.Item("blnAsthma") = blnAsthma
        dRow.Item("blnDiavitis") = blnDiavitis
        dRow.Item("blnThiroidis") = blnThiroidis
        dRow.Item("blnNefra") = blnNefra
        dRow.Item("blnEgymosini") = blnEgymosini
        dRow.Item("blnMetamosx") = blnMetamosx
        dRow.Item("blnParakolouth") = blnParakolouth
        dRow.Item("blnFarmaka") = blnFarmaka
        dRow.Item("blnXeirourg") = blnXeirourg
        dRow.Item("blnDiafora") = blnDiafora
        dRow.Item("txtYpertasi") = txtYpertasi
        dRow.Item("txtKardiakes") = txtKardiakes
        dRow.Item("txtPiksis") = txtPiksis
        dRow.Item("txtLoimodeis") = txtLoimodeis
        dRow.Item("txtAlergy") = txtAlergy
        dRow.Item("txtAsthma") = txtAsthma
        dRow.Item("txtDiavitis") = txtDiavitis
        dRow.Item("txtThiroidis") = txtThiroidis
        dRow.Item("txtNefra") = txtNefra
        dRow.Item("txtEgymosini") = txtEgymosini
        dRow.Item("txtMetamosx") = txtMetamosx
        dRow.Item("txtParakolouth") = txtParakolouth
        dRow.Item("txtFarmaka") = txtFarmaka
        dRow.Item("txtXeirourg") = txtXeirourg
        dRow.Item("txtDiafora") = txtDiafora

        ' The second group goes to the same columns that LipsiStixeiwn reads back in its second
        ' block.
        dRow.Item("blnVlenog") = blnVlenog
        dRow.Item("blnKFGD") = blnKFGD
        dRow.Item("blnAdenes") = blnAdenes
        dRow.Item("blnOulitida") = blnOulitida
        dRow.Item("blnPeriodont") = blnPeriodont
        dRow.Item("blnAnapnoi") = blnAnapnoi
        dRow.Item("blnSyglisi") = blnSyglisi
        dRow.Item("blnOrthodont") = blnOrthodont
        dRow.Item("blnExeis") = blnExeis
        dRow.Item("blnStomatiki") = blnStomatiki
        dRow.Item("blnDiafora2") = blnDiafora2
        dRow.Item("txtVlenog") = txtVlenog
        dRow.Item("txtKFGD") = txtKFGD
        dRow.Item("txtAdenes") = txtAdenes
        dRow.Item("txtOulitida") = txtOulitida
        dRow.Item("txtPeriodont") = txtPeriodont
        dRow.Item("txtAnapnoi") = txtAnapnoi
        dRow.Item("txtSyglisi") = txtSyglisi
        dRow.Item("txtOrthodont") = txtOrthodont
        dRow.Item("txtExeis") = txtExeis
        dRow.Item("txtStomatiki") = txtStomatiki
        dRow.Item("txtDiafora2") = txtDiafora2

        ' Changes reach the database only here. If this throws, DataChanged keeps its previous
        ' value.
        objDB.DBFace.UpdateDataset(ds, dad)
        DataChanged = False
    End Sub

    ''' <summary>
    ''' The row must contain every listed column, or indexing it throws. The function returns True
    ''' whenever it finishes, and any failure surfaces as an exception rather than False.
    ''' </summary>
    Public Function LipsiStixeiwn(ByVal myRow As DataRow) As Boolean

        ' Flag columns are converted straight to Boolean, so a DBNull value throws; these columns
        ' must hold values.
        blnYpertasi = myRow.Item("blnYpertasi")
        blnKardiakes = myRow.Item("blnKardiakes")
        blnPiksis = myRow.Item("blnPiksis")
        blnLoimodeis = myRow.Item("blnLoimodeis")
        blnAlergy = myRow.Item("blnAlergy")
        blnAsthma = myRow.Item("blnAsthma")
        blnDiavitis = myRow.Item("blnDiavitis")
        blnThiroidis = myRow.Item("blnThiroidis")
        blnNefra = myRow.Item("blnNefra")
        blnEgymosini = myRow.Item("blnEgymosini")
        blnMetamosx = myRow.Item("blnMetamosx")
        blnParakolouth = myRow.Item("blnParakolouth")
        blnFarmaka = myRow.Item("blnFarmaka")
        blnXeirourg = myRow.Item("blnXeirourg")
        blnDiafora = myRow.Item("blnDiafora")
        ' Concatenating with "" turns a DBNull column into an empty string, so a null txtYpertasi
        ' loads as "" instead of failing.
        txtYpertasi = myRow.Item("txtYpertasi") & ""
        txtKardiakes = myRow.Item("txtKardiakes") & ""
        txtPiksis = myRow.Item("txtPiksis") & ""
        txtLoimodeis = myRow.Item("txtLoimodeis") & ""
        txtAlergy = myRow.Item("txtAlergy") & ""
        txtAsthma = myRow.Item("txtAsthma") & ""
        txtDiavitis = myRow.Item("txtDiavitis") & ""
        txtThiroidis = myRow.Item("txtThiroidis") & ""
        txtNefra = myRow.Item("txtNefra") & ""
        txtEgymosini = myRow.Item("txtEgymosini") & ""
        txtMetamosx = myRow.Item("txtMetamosx") & ""
        txtParakolouth = myRow.Item("txtParakolouth") & ""
        txtFarmaka = myRow.Item("txtFarmaka") & ""
        txtXeirourg = myRow.Item("txtXeirourg") & ""
        txtDiafora = myRow.Item("txtDiafora") & ""

        blnVlenog = myRow.Item("blnVlenog")
        blnKFGD = myRow.Item("blnKFGD")
        blnAdenes = myRow.Item("blnAdenes")
        blnOulitida = myRow.Item("blnOulitida")
        blnPeriodont = myRow.Item("blnPeriodont")
        blnAnapnoi = myRow.Item("blnAnapnoi")
        blnSyglisi = myRow.Item("blnSyglisi")
        blnOrthodont = myRow.Item("blnOrthodont")
        blnExeis = myRow.Item("blnExeis")
        blnStomatiki = myRow.Item("blnStomatiki")
        blnDiafora2 = myRow.Item("blnDiafora2")

        txtVlenog = myRow.Item("txtVlenog") & ""
        txtKFGD = myRow.Item("txtKFGD") & ""
        txtAdenes = myRow.Item("txtAdenes") & ""
        txtOulitida = myRow.Item("txtOulitida") & ""
        txtPeriodont = myRow.Item("txtPeriodont") & ""
        txtAnapnoi = myRow.Item("txtAnapnoi") & ""
        txtSyglisi = myRow.Item("txtSyglisi") & ""
        txtOrthodont = myRow.Item("txtOrthodont") & ""
        txtExeis = myRow.Item("txtExeis") & ""
        txtStomatiki = myRow.Item("txtStomatiki") & ""
        txtDiafora2 = myRow.Item("txtDiafora2") & ""

        ' Set only after every column has been read, so an exception earlier leaves it unchanged.
        IsLoaded = True
        Return True
    End Function
End Class
