Partial Public Class ReportAstheneisDataset
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AstheneisDataTable
        Inherits Global.System.Data.TypedTableBase(Of AstheneisRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnAFM = MyBase.Columns("AFM")
            Me.columnAsfalistikoTameioID = MyBase.Columns("AsfalistikoTameioID")
            Me.columnblnAdenes = MyBase.Columns("blnAdenes")
            Me.columnblnAlergy = MyBase.Columns("blnAlergy")
            Me.columnblnAnapnoi = MyBase.Columns("blnAnapnoi")
            Me.columnblnAsthma = MyBase.Columns("blnAsthma")
            Me.columnblnDiafora = MyBase.Columns("blnDiafora")
            Me.columnblnDiafora2 = MyBase.Columns("blnDiafora2")
            Me.columnblnDiavitis = MyBase.Columns("blnDiavitis")
            Me.columnblnEgymosini = MyBase.Columns("blnEgymosini")
            Me.columnblnExeis = MyBase.Columns("blnExeis")
            Me.columnblnFarmaka = MyBase.Columns("blnFarmaka")
            Me.columnblnKardiakes = MyBase.Columns("blnKardiakes")
            Me.columnblnKFGD = MyBase.Columns("blnKFGD")
            Me.columnblnLoimodeis = MyBase.Columns("blnLoimodeis")
            Me.columnblnMetamosx = MyBase.Columns("blnMetamosx")
            Me.columnblnNefra = MyBase.Columns("blnNefra")
            Me.columnblnOrthodont = MyBase.Columns("blnOrthodont")
            Me.columnblnOulitida = MyBase.Columns("blnOulitida")
            Me.columnblnParakolouth = MyBase.Columns("blnParakolouth")
            Me.columnblnPeriodont = MyBase.Columns("blnPeriodont")
            Me.columnblnPiksis = MyBase.Columns("blnPiksis")
            Me.columnblnStomatiki = MyBase.Columns("blnStomatiki")
            Me.columnblnSyglisi = MyBase.Columns("blnSyglisi")
            Me.columnblnThiroidis = MyBase.Columns("blnThiroidis")
            Me.columnblnVlenog = MyBase.Columns("blnVlenog")
            Me.columnblnXeirourg = MyBase.Columns("blnXeirourg")
            Me.columnblnYpertasi = MyBase.Columns("blnYpertasi")
            Me.columnDieftinsi = MyBase.Columns("Dieftinsi")
            Me.columnEmail = MyBase.Columns("Email")
            Me.columnEpagelma = MyBase.Columns("Epagelma")
            Me.columnEponimo = MyBase.Columns("Eponimo")
            Me.columnFylo = MyBase.Columns("Fylo")
            Me.columnGenisi = MyBase.Columns("Genisi")
            Me.columnID = MyBase.Columns("ID")
            Me.columnImerominiaKataxorisis = MyBase.Columns("ImerominiaKataxorisis")
            Me.columnIstoselida = MyBase.Columns("Istoselida")
            Me.columnLastReminded = MyBase.Columns("LastReminded")
            Me.columnNomosPerioxi = MyBase.Columns("NomosPerioxi")
            Me.columnOnoma = MyBase.Columns("Onoma")
            Me.columnOnomaArxeiouEikonasAstheni = MyBase.Columns("OnomaArxeiouEikonasAstheni")
            Me.columnPatronimo = MyBase.Columns("Patronimo")
            Me.columnPerTil1 = MyBase.Columns("PerTil1")
            Me.columnPerTil2 = MyBase.Columns("PerTil2")
            Me.columnPerTil3 = MyBase.Columns("PerTil3")
            Me.columnPerTil4 = MyBase.Columns("PerTil4")
            Me.columnPhoto = MyBase.Columns("Photo")
            Me.columnPoli = MyBase.Columns("Poli")
            Me.columnRemind = MyBase.Columns("Remind")
            Me.columnRemindDays = MyBase.Columns("RemindDays")
            Me.columnReminded = MyBase.Columns("Reminded")
            Me.columnSimioseis = MyBase.Columns("Simioseis")
            Me.columnTaftotita = MyBase.Columns("Taftotita")
            Me.columnTil1 = MyBase.Columns("Til1")
            Me.columnTil2 = MyBase.Columns("Til2")
            Me.columnTil3 = MyBase.Columns("Til3")
            Me.columnTil4 = MyBase.Columns("Til4")
            Me.columnTK = MyBase.Columns("TK")
            Me.columntxtAdenes = MyBase.Columns("txtAdenes")
            Me.columntxtAlergy = MyBase.Columns("txtAlergy")
            Me.columntxtAnapnoi = MyBase.Columns("txtAnapnoi")
            Me.columntxtAsthma = MyBase.Columns("txtAsthma")
            Me.columntxtDiafora = MyBase.Columns("txtDiafora")
            Me.columntxtDiafora2 = MyBase.Columns("txtDiafora2")
            Me.columntxtDiavitis = MyBase.Columns("txtDiavitis")
            Me.columntxtEgymosini = MyBase.Columns("txtEgymosini")
            Me.columntxtExeis = MyBase.Columns("txtExeis")
            Me.columntxtFarmaka = MyBase.Columns("txtFarmaka")
            Me.columntxtKardiakes = MyBase.Columns("txtKardiakes")
            Me.columntxtKFGD = MyBase.Columns("txtKFGD")
            Me.columntxtLoimodeis = MyBase.Columns("txtLoimodeis")
            Me.columntxtMetamosx = MyBase.Columns("txtMetamosx")
            Me.columntxtNefra = MyBase.Columns("txtNefra")
            Me.columntxtOrthodont = MyBase.Columns("txtOrthodont")
            Me.columntxtOulitida = MyBase.Columns("txtOulitida")
            Me.columntxtParakolouth = MyBase.Columns("txtParakolouth")
            Me.columntxtPeriodont = MyBase.Columns("txtPeriodont")
            Me.columntxtPiksis = MyBase.Columns("txtPiksis")
            Me.columntxtStomatiki = MyBase.Columns("txtStomatiki")
            Me.columntxtSyglisi = MyBase.Columns("txtSyglisi")
            Me.columntxtThiroidis = MyBase.Columns("txtThiroidis")
            Me.columntxtVlenog = MyBase.Columns("txtVlenog")
            Me.columntxtXeirourg = MyBase.Columns("txtXeirourg")
            Me.columntxtYpertasi = MyBase.Columns("txtYpertasi")
            Me.columnSistisas = MyBase.Columns("Sistisas")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnAFM = New Global.System.Data.DataColumn("AFM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAFM)
            Me.columnAsfalistikoTameioID = New Global.System.Data.DataColumn("AsfalistikoTameioID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAsfalistikoTameioID)
            Me.columnblnAdenes = New Global.System.Data.DataColumn("blnAdenes", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnAdenes)
            Me.columnblnAlergy = New Global.System.Data.DataColumn("blnAlergy", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnAlergy)
            Me.columnblnAnapnoi = New Global.System.Data.DataColumn("blnAnapnoi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnAnapnoi)
            Me.columnblnAsthma = New Global.System.Data.DataColumn("blnAsthma", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnAsthma)
            Me.columnblnDiafora = New Global.System.Data.DataColumn("blnDiafora", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnDiafora)
            Me.columnblnDiafora2 = New Global.System.Data.DataColumn("blnDiafora2", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnDiafora2)
            Me.columnblnDiavitis = New Global.System.Data.DataColumn("blnDiavitis", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnDiavitis)
            Me.columnblnEgymosini = New Global.System.Data.DataColumn("blnEgymosini", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnEgymosini)
            Me.columnblnExeis = New Global.System.Data.DataColumn("blnExeis", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnExeis)
            Me.columnblnFarmaka = New Global.System.Data.DataColumn("blnFarmaka", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnFarmaka)
            Me.columnblnKardiakes = New Global.System.Data.DataColumn("blnKardiakes", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnKardiakes)
            Me.columnblnKFGD = New Global.System.Data.DataColumn("blnKFGD", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnKFGD)
            Me.columnblnLoimodeis = New Global.System.Data.DataColumn("blnLoimodeis", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnLoimodeis)
            Me.columnblnMetamosx = New Global.System.Data.DataColumn("blnMetamosx", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnMetamosx)
            Me.columnblnNefra = New Global.System.Data.DataColumn("blnNefra", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnNefra)
            Me.columnblnOrthodont = New Global.System.Data.DataColumn("blnOrthodont", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnOrthodont)
            Me.columnblnOulitida = New Global.System.Data.DataColumn("blnOulitida", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnOulitida)
            Me.columnblnParakolouth = New Global.System.Data.DataColumn("blnParakolouth", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnParakolouth)
            Me.columnblnPeriodont = New Global.System.Data.DataColumn("blnPeriodont", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnPeriodont)
            Me.columnblnPiksis = New Global.System.Data.DataColumn("blnPiksis", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnPiksis)
            Me.columnblnStomatiki = New Global.System.Data.DataColumn("blnStomatiki", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnStomatiki)
            Me.columnblnSyglisi = New Global.System.Data.DataColumn("blnSyglisi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnSyglisi)
            Me.columnblnThiroidis = New Global.System.Data.DataColumn("blnThiroidis", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnThiroidis)
            Me.columnblnVlenog = New Global.System.Data.DataColumn("blnVlenog", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnVlenog)
            Me.columnblnXeirourg = New Global.System.Data.DataColumn("blnXeirourg", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnXeirourg)
            Me.columnblnYpertasi = New Global.System.Data.DataColumn("blnYpertasi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnblnYpertasi)
            Me.columnDieftinsi = New Global.System.Data.DataColumn("Dieftinsi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDieftinsi)
            Me.columnEmail = New Global.System.Data.DataColumn("Email", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmail)
            Me.columnEpagelma = New Global.System.Data.DataColumn("Epagelma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEpagelma)
            Me.columnEponimo = New Global.System.Data.DataColumn("Eponimo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEponimo)
            Me.columnFylo = New Global.System.Data.DataColumn("Fylo", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFylo)
            Me.columnGenisi = New Global.System.Data.DataColumn("Genisi", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGenisi)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnImerominiaKataxorisis = New Global.System.Data.DataColumn("ImerominiaKataxorisis", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImerominiaKataxorisis)
            Me.columnIstoselida = New Global.System.Data.DataColumn("Istoselida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIstoselida)
            Me.columnLastReminded = New Global.System.Data.DataColumn("LastReminded", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastReminded)
            Me.columnNomosPerioxi = New Global.System.Data.DataColumn("NomosPerioxi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNomosPerioxi)
            Me.columnOnoma = New Global.System.Data.DataColumn("Onoma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnoma)
            Me.columnOnomaArxeiouEikonasAstheni = New Global.System.Data.DataColumn("OnomaArxeiouEikonasAstheni", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOnomaArxeiouEikonasAstheni)
            Me.columnPatronimo = New Global.System.Data.DataColumn("Patronimo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPatronimo)
            Me.columnPerTil1 = New Global.System.Data.DataColumn("PerTil1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPerTil1)
            Me.columnPerTil2 = New Global.System.Data.DataColumn("PerTil2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPerTil2)
            Me.columnPerTil3 = New Global.System.Data.DataColumn("PerTil3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPerTil3)
            Me.columnPerTil4 = New Global.System.Data.DataColumn("PerTil4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPerTil4)
            Me.columnPhoto = New Global.System.Data.DataColumn("Photo", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhoto)
            Me.columnPoli = New Global.System.Data.DataColumn("Poli", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPoli)
            Me.columnRemind = New Global.System.Data.DataColumn("Remind", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemind)
            Me.columnRemindDays = New Global.System.Data.DataColumn("RemindDays", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemindDays)
            Me.columnReminded = New Global.System.Data.DataColumn("Reminded", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReminded)
            Me.columnSimioseis = New Global.System.Data.DataColumn("Simioseis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSimioseis)
            Me.columnTaftotita = New Global.System.Data.DataColumn("Taftotita", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTaftotita)
            Me.columnTil1 = New Global.System.Data.DataColumn("Til1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTil1)
            Me.columnTil2 = New Global.System.Data.DataColumn("Til2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTil2)
            Me.columnTil3 = New Global.System.Data.DataColumn("Til3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTil3)
            Me.columnTil4 = New Global.System.Data.DataColumn("Til4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTil4)
            Me.columnTK = New Global.System.Data.DataColumn("TK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTK)
            Me.columntxtAdenes = New Global.System.Data.DataColumn("txtAdenes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtAdenes)
            Me.columntxtAlergy = New Global.System.Data.DataColumn("txtAlergy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtAlergy)
            Me.columntxtAnapnoi = New Global.System.Data.DataColumn("txtAnapnoi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtAnapnoi)
            Me.columntxtAsthma = New Global.System.Data.DataColumn("txtAsthma", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtAsthma)
            Me.columntxtDiafora = New Global.System.Data.DataColumn("txtDiafora", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtDiafora)
            Me.columntxtDiafora2 = New Global.System.Data.DataColumn("txtDiafora2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtDiafora2)
            Me.columntxtDiavitis = New Global.System.Data.DataColumn("txtDiavitis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtDiavitis)
            Me.columntxtEgymosini = New Global.System.Data.DataColumn("txtEgymosini", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtEgymosini)
            Me.columntxtExeis = New Global.System.Data.DataColumn("txtExeis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtExeis)
            Me.columntxtFarmaka = New Global.System.Data.DataColumn("txtFarmaka", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtFarmaka)
            Me.columntxtKardiakes = New Global.System.Data.DataColumn("txtKardiakes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtKardiakes)
            Me.columntxtKFGD = New Global.System.Data.DataColumn("txtKFGD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtKFGD)
            Me.columntxtLoimodeis = New Global.System.Data.DataColumn("txtLoimodeis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtLoimodeis)
            Me.columntxtMetamosx = New Global.System.Data.DataColumn("txtMetamosx", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtMetamosx)
            Me.columntxtNefra = New Global.System.Data.DataColumn("txtNefra", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtNefra)
            Me.columntxtOrthodont = New Global.System.Data.DataColumn("txtOrthodont", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtOrthodont)
            Me.columntxtOulitida = New Global.System.Data.DataColumn("txtOulitida", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtOulitida)
            Me.columntxtParakolouth = New Global.System.Data.DataColumn("txtParakolouth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtParakolouth)
            Me.columntxtPeriodont = New Global.System.Data.DataColumn("txtPeriodont", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtPeriodont)
            Me.columntxtPiksis = New Global.System.Data.DataColumn("txtPiksis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtPiksis)
            Me.columntxtStomatiki = New Global.System.Data.DataColumn("txtStomatiki", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtStomatiki)
            Me.columntxtSyglisi = New Global.System.Data.DataColumn("txtSyglisi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtSyglisi)
            Me.columntxtThiroidis = New Global.System.Data.DataColumn("txtThiroidis", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtThiroidis)
            Me.columntxtVlenog = New Global.System.Data.DataColumn("txtVlenog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtVlenog)
            Me.columntxtXeirourg = New Global.System.Data.DataColumn("txtXeirourg", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtXeirourg)
            Me.columntxtYpertasi = New Global.System.Data.DataColumn("txtYpertasi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntxtYpertasi)
            Me.columnSistisas = New Global.System.Data.DataColumn("Sistisas", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSistisas)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewAstheneisRow() As AstheneisRow
            Return CType(Me.NewRow,AstheneisRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AstheneisRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AstheneisRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent AstheneisRowChanged(Me, New AstheneisRowChangeEvent(CType(e.Row,AstheneisRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent AstheneisRowChanging(Me, New AstheneisRowChangeEvent(CType(e.Row,AstheneisRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AstheneisRowDeleted(Me, New AstheneisRowChangeEvent(CType(e.Row,AstheneisRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AstheneisRowDeleting(Me, New AstheneisRowChangeEvent(CType(e.Row,AstheneisRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveAstheneisRow(ByVal row As AstheneisRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As ReportAstheneisDataset = New ReportAstheneisDataset()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "AstheneisDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class AstheneisRow
        Inherits Global.System.Data.DataRow
        
        Private tableAstheneis As AstheneisDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAstheneis = CType(Me.Table,AstheneisDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AFM() As String
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.AFMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AFM' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.AFMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AsfalistikoTameioID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAstheneis.AsfalistikoTameioIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AsfalistikoTameioID' in table 'Astheneis' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAstheneis.AsfalistikoTameioIDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
