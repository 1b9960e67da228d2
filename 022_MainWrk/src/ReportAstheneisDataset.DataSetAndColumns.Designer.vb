' Completes the typed DataSet ReportAstheneisDataset (designer-style code): the DataSet, the
' Astheneis table's columns and row members not in the other parts, and the row-change event.
Option Strict Off
Option Explicit On

Partial Public Class ReportAstheneisDataset
    Private tableAstheneis As AstheneisDataTable
    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ReportAstheneisDataset"
        Me.tableAstheneis = New AstheneisDataTable()
        MyBase.Tables.Add(Me.tableAstheneis)
    End Sub
    Public ReadOnly Property Astheneis() As AstheneisDataTable
        Get
            Return Me.tableAstheneis
        End Get
    End Property
    Partial Public Class AstheneisDataTable
        Private columnAFM As Global.System.Data.DataColumn
        Private columnAsfalistikoTameioID As Global.System.Data.DataColumn
        Private columnblnAdenes As Global.System.Data.DataColumn
        Private columnblnAlergy As Global.System.Data.DataColumn
        Private columnblnAnapnoi As Global.System.Data.DataColumn
        Private columnblnAsthma As Global.System.Data.DataColumn
        Private columnblnDiafora As Global.System.Data.DataColumn
        Private columnblnDiafora2 As Global.System.Data.DataColumn
        Private columnblnDiavitis As Global.System.Data.DataColumn
        Private columnblnEgymosini As Global.System.Data.DataColumn
        Private columnblnExeis As Global.System.Data.DataColumn
        Private columnblnFarmaka As Global.System.Data.DataColumn
        Private columnblnKardiakes As Global.System.Data.DataColumn
        Private columnblnKFGD As Global.System.Data.DataColumn
        Private columnblnLoimodeis As Global.System.Data.DataColumn
        Private columnblnMetamosx As Global.System.Data.DataColumn
        Private columnblnNefra As Global.System.Data.DataColumn
        Private columnblnOrthodont As Global.System.Data.DataColumn
        Private columnblnOulitida As Global.System.Data.DataColumn
        Private columnblnParakolouth As Global.System.Data.DataColumn
        Private columnblnPeriodont As Global.System.Data.DataColumn
        Private columnblnPiksis As Global.System.Data.DataColumn
        Private columnblnStomatiki As Global.System.Data.DataColumn
        Private columnblnSyglisi As Global.System.Data.DataColumn
        Private columnblnThiroidis As Global.System.Data.DataColumn
        Private columnblnVlenog As Global.System.Data.DataColumn
        Private columnblnXeirourg As Global.System.Data.DataColumn
        Private columnblnYpertasi As Global.System.Data.DataColumn
        Private columnDieftinsi As Global.System.Data.DataColumn
        Private columnEmail As Global.System.Data.DataColumn
        Private columnEpagelma As Global.System.Data.DataColumn
        Private columnEponimo As Global.System.Data.DataColumn
        Private columnFylo As Global.System.Data.DataColumn
        Private columnGenisi As Global.System.Data.DataColumn
        Private columnID As Global.System.Data.DataColumn
        Private columnImerominiaKataxorisis As Global.System.Data.DataColumn
        Private columnIstoselida As Global.System.Data.DataColumn
        Private columnLastReminded As Global.System.Data.DataColumn
        Private columnNomosPerioxi As Global.System.Data.DataColumn
        Private columnOnoma As Global.System.Data.DataColumn
        Private columnOnomaArxeiouEikonasAstheni As Global.System.Data.DataColumn
        Private columnPatronimo As Global.System.Data.DataColumn
        Private columnPerTil1 As Global.System.Data.DataColumn
        Private columnPerTil2 As Global.System.Data.DataColumn
        Private columnPerTil3 As Global.System.Data.DataColumn
        Private columnPerTil4 As Global.System.Data.DataColumn
        Private columnPhoto As Global.System.Data.DataColumn
        Private columnPoli As Global.System.Data.DataColumn
        Private columnRemind As Global.System.Data.DataColumn
        Private columnRemindDays As Global.System.Data.DataColumn
        Private columnReminded As Global.System.Data.DataColumn
        Private columnSimioseis As Global.System.Data.DataColumn
        Private columnTaftotita As Global.System.Data.DataColumn
        Private columnTil1 As Global.System.Data.DataColumn
        Private columnTil2 As Global.System.Data.DataColumn
        Private columnTil3 As Global.System.Data.DataColumn
        Private columnTil4 As Global.System.Data.DataColumn
        Private columnTK As Global.System.Data.DataColumn
        Private columntxtAdenes As Global.System.Data.DataColumn
        Private columntxtAlergy As Global.System.Data.DataColumn
        Private columntxtAnapnoi As Global.System.Data.DataColumn
        Private columntxtAsthma As Global.System.Data.DataColumn
        Private columntxtDiafora As Global.System.Data.DataColumn
        Private columntxtDiafora2 As Global.System.Data.DataColumn
        Private columntxtDiavitis As Global.System.Data.DataColumn
        Private columntxtEgymosini As Global.System.Data.DataColumn
        Private columntxtExeis As Global.System.Data.DataColumn
        Private columntxtFarmaka As Global.System.Data.DataColumn
        Private columntxtKardiakes As Global.System.Data.DataColumn
        Private columntxtKFGD As Global.System.Data.DataColumn
        Private columntxtLoimodeis As Global.System.Data.DataColumn
        Private columntxtMetamosx As Global.System.Data.DataColumn
        Private columntxtNefra As Global.System.Data.DataColumn
        Private columntxtOrthodont As Global.System.Data.DataColumn
        Private columntxtOulitida As Global.System.Data.DataColumn
        Private columntxtParakolouth As Global.System.Data.DataColumn
        Private columntxtPeriodont As Global.System.Data.DataColumn
        Private columntxtPiksis As Global.System.Data.DataColumn
        Private columntxtStomatiki As Global.System.Data.DataColumn
        Private columntxtSyglisi As Global.System.Data.DataColumn
        Private columntxtThiroidis As Global.System.Data.DataColumn
        Private columntxtVlenog As Global.System.Data.DataColumn
        Private columntxtXeirourg As Global.System.Data.DataColumn
        Private columntxtYpertasi As Global.System.Data.DataColumn
        Private columnSistisas As Global.System.Data.DataColumn
        Public Sub New()
            MyBase.New()
            Me.TableName = "Astheneis"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub
        Public ReadOnly Property AFMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAFM
            End Get
        End Property
        Public ReadOnly Property AsfalistikoTameioIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAsfalistikoTameioID
            End Get
        End Property
        Public ReadOnly Property blnAdenesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnAdenes
            End Get
        End Property
        Public ReadOnly Property blnAlergyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnAlergy
            End Get
        End Property
        Public ReadOnly Property blnAnapnoiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnAnapnoi
            End Get
        End Property
        Public ReadOnly Property blnAsthmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnAsthma
            End Get
        End Property
        Public ReadOnly Property blnDiaforaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnDiafora
            End Get
        End Property
        Public ReadOnly Property blnDiafora2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnDiafora2
            End Get
        End Property
        Public ReadOnly Property blnDiavitisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnDiavitis
            End Get
        End Property
        Public ReadOnly Property blnEgymosiniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnEgymosini
            End Get
        End Property
        Public ReadOnly Property blnExeisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnExeis
            End Get
        End Property
        Public ReadOnly Property blnFarmakaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnFarmaka
            End Get
        End Property
        Public ReadOnly Property blnKardiakesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnKardiakes
            End Get
        End Property
        Public ReadOnly Property blnKFGDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnKFGD
            End Get
        End Property
        Public ReadOnly Property blnLoimodeisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnLoimodeis
            End Get
        End Property
        Public ReadOnly Property blnMetamosxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnMetamosx
            End Get
        End Property
        Public ReadOnly Property blnNefraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnNefra
            End Get
        End Property
        Public ReadOnly Property blnOrthodontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnOrthodont
            End Get
        End Property
        Public ReadOnly Property blnOulitidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnOulitida
            End Get
        End Property
        Public ReadOnly Property blnParakolouthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnParakolouth
            End Get
        End Property
        Public ReadOnly Property blnPeriodontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnPeriodont
            End Get
        End Property
        Public ReadOnly Property blnPiksisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnPiksis
            End Get
        End Property
        Public ReadOnly Property blnStomatikiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnStomatiki
            End Get
        End Property
        Public ReadOnly Property blnSyglisiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnSyglisi
            End Get
        End Property
        Public ReadOnly Property blnThiroidisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnThiroidis
            End Get
        End Property
        Public ReadOnly Property blnVlenogColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnVlenog
            End Get
        End Property
        Public ReadOnly Property blnXeirourgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnXeirourg
            End Get
        End Property
        Public ReadOnly Property blnYpertasiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnblnYpertasi
            End Get
        End Property
        Public ReadOnly Property DieftinsiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDieftinsi
            End Get
        End Property
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        Public ReadOnly Property EpagelmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEpagelma
            End Get
        End Property
        Public ReadOnly Property EponimoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEponimo
            End Get
        End Property
        Public ReadOnly Property FyloColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFylo
            End Get
        End Property
        Public ReadOnly Property GenisiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGenisi
            End Get
        End Property
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        Public ReadOnly Property ImerominiaKataxorisisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImerominiaKataxorisis
            End Get
        End Property
        Public ReadOnly Property IstoselidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIstoselida
            End Get
        End Property
        Public ReadOnly Property LastRemindedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastReminded
            End Get
        End Property
        Public ReadOnly Property NomosPerioxiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNomosPerioxi
            End Get
        End Property
        Public ReadOnly Property OnomaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnoma
            End Get
        End Property
        Public ReadOnly Property OnomaArxeiouEikonasAstheniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOnomaArxeiouEikonasAstheni
            End Get
        End Property
        Public ReadOnly Property PatronimoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPatronimo
            End Get
        End Property
        Public ReadOnly Property PerTil1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPerTil1
            End Get
        End Property
        Public ReadOnly Property PerTil2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPerTil2
            End Get
        End Property
        Public ReadOnly Property PerTil3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPerTil3
            End Get
        End Property
        Public ReadOnly Property PerTil4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPerTil4
            End Get
        End Property
        Public ReadOnly Property PhotoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoto
            End Get
        End Property
        Public ReadOnly Property PoliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPoli
            End Get
        End Property
        Public ReadOnly Property RemindColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemind
            End Get
        End Property
        Public ReadOnly Property RemindDaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemindDays
            End Get
        End Property
        Public ReadOnly Property RemindedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReminded
            End Get
        End Property
        Public ReadOnly Property SimioseisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSimioseis
            End Get
        End Property
        Public ReadOnly Property TaftotitaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTaftotita
            End Get
        End Property
        Public ReadOnly Property Til1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTil1
            End Get
        End Property
        Public ReadOnly Property Til2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTil2
            End Get
        End Property
        Public ReadOnly Property Til3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTil3
            End Get
        End Property
        Public ReadOnly Property Til4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTil4
            End Get
        End Property
        Public ReadOnly Property TKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTK
            End Get
        End Property
        Public ReadOnly Property txtAdenesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtAdenes
            End Get
        End Property
        Public ReadOnly Property txtAlergyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtAlergy
            End Get
        End Property
        Public ReadOnly Property txtAnapnoiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtAnapnoi
            End Get
        End Property
        Public ReadOnly Property txtAsthmaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtAsthma
            End Get
        End Property
        Public ReadOnly Property txtDiaforaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtDiafora
            End Get
        End Property
        Public ReadOnly Property txtDiafora2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtDiafora2
            End Get
        End Property
        Public ReadOnly Property txtDiavitisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtDiavitis
            End Get
        End Property
        Public ReadOnly Property txtEgymosiniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtEgymosini
            End Get
        End Property
        Public ReadOnly Property txtExeisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtExeis
            End Get
        End Property
        Public ReadOnly Property txtFarmakaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtFarmaka
            End Get
        End Property
        Public ReadOnly Property txtKardiakesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtKardiakes
            End Get
        End Property
        Public ReadOnly Property txtKFGDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtKFGD
            End Get
        End Property
        Public ReadOnly Property txtLoimodeisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtLoimodeis
            End Get
        End Property
        Public ReadOnly Property txtMetamosxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtMetamosx
            End Get
        End Property
        Public ReadOnly Property txtNefraColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtNefra
            End Get
        End Property
        Public ReadOnly Property txtOrthodontColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtOrthodont
            End Get
        End Property
        Public ReadOnly Property txtOulitidaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtOulitida
            End Get
        End Property
        Public ReadOnly Property txtParakolouthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntxtParakolouth
            End Get
        End Property
        Public ReadOnly Property SistisasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSistisas
            End Get
        End Property
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As AstheneisRow
            Get
                Return CType(Me.Rows(index), AstheneisRow)
            End Get
        End Property
        Public Sub AddAstheneisRow(ByVal row As AstheneisRow)
            Me.Rows.Add(row)
        End Sub
        Public Event AstheneisRowChanged As AstheneisRowChangeEventHandler
        Public Event AstheneisRowChanging As AstheneisRowChangeEventHandler
        Public Event AstheneisRowDeleted As AstheneisRowChangeEventHandler
        Public Event AstheneisRowDeleting As AstheneisRowChangeEventHandler
    End Class
    Partial Public Class AstheneisRow
        Public Function IsAFMNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("AFM"))
        End Function
        Public Sub SetAFMNull()
            Me(Me.tableAstheneis.Columns("AFM")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsAsfalistikoTameioIDNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("AsfalistikoTameioID"))
        End Function
        Public Sub SetAsfalistikoTameioIDNull()
            Me(Me.tableAstheneis.Columns("AsfalistikoTameioID")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsDieftinsiNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Dieftinsi"))
        End Function
        Public Sub SetDieftinsiNull()
            Me(Me.tableAstheneis.Columns("Dieftinsi")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsEmailNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Email"))
        End Function
        Public Sub SetEmailNull()
            Me(Me.tableAstheneis.Columns("Email")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsEpagelmaNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Epagelma"))
        End Function
        Public Sub SetEpagelmaNull()
            Me(Me.tableAstheneis.Columns("Epagelma")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsEponimoNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Eponimo"))
        End Function
        Public Sub SetEponimoNull()
            Me(Me.tableAstheneis.Columns("Eponimo")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsFyloNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Fylo"))
        End Function
        Public Sub SetFyloNull()
            Me(Me.tableAstheneis.Columns("Fylo")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsGenisiNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Genisi"))
        End Function
        Public Sub SetGenisiNull()
            Me(Me.tableAstheneis.Columns("Genisi")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("ID"))
        End Function
        Public Sub SetIDNull()
            Me(Me.tableAstheneis.Columns("ID")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsImerominiaKataxorisisNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("ImerominiaKataxorisis"))
        End Function
        Public Sub SetImerominiaKataxorisisNull()
            Me(Me.tableAstheneis.Columns("ImerominiaKataxorisis")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsIstoselidaNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Istoselida"))
        End Function
        Public Sub SetIstoselidaNull()
            Me(Me.tableAstheneis.Columns("Istoselida")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsLastRemindedNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("LastReminded"))
        End Function
        Public Sub SetLastRemindedNull()
            Me(Me.tableAstheneis.Columns("LastReminded")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsNomosPerioxiNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("NomosPerioxi"))
        End Function
        Public Sub SetNomosPerioxiNull()
            Me(Me.tableAstheneis.Columns("NomosPerioxi")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsOnomaNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Onoma"))
        End Function
        Public Sub SetOnomaNull()
            Me(Me.tableAstheneis.Columns("Onoma")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsOnomaArxeiouEikonasAstheniNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("OnomaArxeiouEikonasAstheni"))
        End Function
        Public Sub SetOnomaArxeiouEikonasAstheniNull()
            Me(Me.tableAstheneis.Columns("OnomaArxeiouEikonasAstheni")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPatronimoNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Patronimo"))
        End Function
        Public Sub SetPatronimoNull()
            Me(Me.tableAstheneis.Columns("Patronimo")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPerTil1Null() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("PerTil1"))
        End Function
        Public Sub SetPerTil1Null()
            Me(Me.tableAstheneis.Columns("PerTil1")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPerTil2Null() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("PerTil2"))
        End Function
        Public Sub SetPerTil2Null()
            Me(Me.tableAstheneis.Columns("PerTil2")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPerTil3Null() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("PerTil3"))
        End Function
        Public Sub SetPerTil3Null()
            Me(Me.tableAstheneis.Columns("PerTil3")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPerTil4Null() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("PerTil4"))
        End Function
        Public Sub SetPerTil4Null()
            Me(Me.tableAstheneis.Columns("PerTil4")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPhotoNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Photo"))
        End Function
        Public Sub SetPhotoNull()
            Me(Me.tableAstheneis.Columns("Photo")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsPoliNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Poli"))
        End Function
        Public Sub SetPoliNull()
            Me(Me.tableAstheneis.Columns("Poli")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsRemindNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Remind"))
        End Function
        Public Sub SetRemindNull()
            Me(Me.tableAstheneis.Columns("Remind")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsRemindDaysNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("RemindDays"))
        End Function
        Public Sub SetRemindDaysNull()
            Me(Me.tableAstheneis.Columns("RemindDays")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsRemindedNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Reminded"))
        End Function
        Public Sub SetRemindedNull()
            Me(Me.tableAstheneis.Columns("Reminded")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsSimioseisNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Simioseis"))
        End Function
        Public Sub SetSimioseisNull()
            Me(Me.tableAstheneis.Columns("Simioseis")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTaftotitaNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Taftotita"))
        End Function
        Public Sub SetTaftotitaNull()
            Me(Me.tableAstheneis.Columns("Taftotita")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTil1Null() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Til1"))
        End Function
        Public Sub SetTil1Null()
            Me(Me.tableAstheneis.Columns("Til1")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTil2Null() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Til2"))
        End Function
        Public Sub SetTil2Null()
            Me(Me.tableAstheneis.Columns("Til2")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTil3Null() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Til3"))
        End Function
        Public Sub SetTil3Null()
            Me(Me.tableAstheneis.Columns("Til3")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTil4Null() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Til4"))
        End Function
        Public Sub SetTil4Null()
            Me(Me.tableAstheneis.Columns("Til4")) = Global.System.Convert.DBNull
        End Sub
        Public Function IsTKNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("TK"))
        End Function
        Public Sub SetTKNull()
            Me(Me.tableAstheneis.Columns("TK")) = Global.System.Convert.DBNull
        End Sub
        Public Property Sistisas() As String
            Get
                Return CType(Me(Me.tableAstheneis.Columns("Sistisas")), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableAstheneis.Columns("Sistisas")) = value
            End Set
        End Property
        Public Function IsSistisasNull() As Boolean
            Return Me.IsNull(Me.tableAstheneis.Columns("Sistisas"))
        End Function
        Public Sub SetSistisasNull()
            Me(Me.tableAstheneis.Columns("Sistisas")) = Global.System.Convert.DBNull
        End Sub
    End Class
    Public Delegate Sub AstheneisRowChangeEventHandler(ByVal sender As Object, ByVal e As AstheneisRowChangeEvent)
    Public Class AstheneisRowChangeEvent
        Inherits Global.System.EventArgs
        Private eventRow As AstheneisRow
        Private eventAction As Global.System.Data.DataRowAction
        Public Sub New(ByVal row As AstheneisRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        Public ReadOnly Property Row() As AstheneisRow
            Get
                Return Me.eventRow
            End Get
        End Property
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
