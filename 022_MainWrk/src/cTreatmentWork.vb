''' <summary>
''' Holds one row of the TreatmentWorks table as properties and moves it to and from the database
''' through the cData object given to the constructor. A caller fills the properties and calls
''' Prosthiki to insert a new row or Metavoli to overwrite the row with the same ID, or calls
''' LipsiStixeiwn to load every property from a row by ID. When DefaultForInvoice is set, both
''' writes also clear DEFAULT_FOR_INVOICE on every other row, so after such a write only this row
''' carries the flag. Other members delete a row only when no PatientTreatment row refers to it,
''' look up single values by ID, and turn the Brush setting into a System.Drawing brush for
''' painting.
''' </summary>
Public Class cTreatmentWork
    Private mstrID As String
    Private mstrDescription As String
    ''' <summary>
    ''' Held as text but placed into the SQL without quotes in both writes, so it must hold text the
    ''' database accepts as a literal for the DesignStyle column.
    ''' </summary>
    Private mstrDesignStyle As String
    Private mWorkCategory As Integer
    ''' <summary>
    ''' Kept as text; the writes pass it through GetDblForSQL, and LipsiStixeiwn reads it back with
    ''' the column's ToString.
    ''' </summary>
    Private mstrPrice As String
    Private mblnExeiImage As Boolean
    ''' <summary>
    ''' Prosthiki and Metavoli read this field directly rather than through EpilogiGefyras; both
    ''' give the same value.
    ''' </summary>
    Private mblEplogiGefyras As Boolean
    Private mblnLastSelected As Boolean
    ''' <summary>
    ''' Supplied by the constructor and used by every instance query, so each of them needs it set;
    ''' the shared GetDefaultInvoiceTreatment takes its own instead.
    ''' </summary>
    Private objDB As DataWrk.cData
    ''' <summary>
    ''' Concatenated into the SQL, the enum becomes its numeric value, and LipsiStixeiwn restores it
    ''' from the dashstyle column with CInt.
    ''' </summary>
    Private mDashStyle As modEnums.TreatmentDashStyle
    ''' <summary>
    ''' The colour strings here and below are written unquoted into the SQL, so each must already be
    ''' text the database accepts for its column; LipsiStixeiwn loads them back as column text.
    ''' </summary>
    Private mXrwmaYparxousa As String
    Private mXrwmaPlano As String
    Private mblnGemisma As Boolean
    Private mBrush As modEnums.TreatmentBrush
    ''' <summary>
    ''' Saved to and loaded from the PosostoTransparent column, not a column of its own name.
    ''' </summary>
    Private mstrTransparentGemismatos As String
    ''' <summary>
    ''' These public fields have no property wrapper but take part in the insert, update and load
    ''' exactly like the properties.
    ''' </summary>
    Public YparxousaPerigrammaColor As String
    Public AllouPerigrammaColor As String
    Public AllouBrushDashColor As String
    Public XrwmaAllou As String
    Public SxedioPerigrammaColor As String
    ''' <summary>
    ''' Saved to and loaded from the PosostoTransparentPerigramma column.
    ''' </summary>
    Private mstrTransparentPerigrammatos As String
    ''' <summary>
    ''' The field name is spelled differently from its column, BrushDashColorTransparency, which
    ''' both writes and the load use.
    ''' </summary>
    Public BrushDashColorTrancparency As String
    Private mblnPerigramma As Boolean
    Private mSxedioBrushDashColor As String
    Private mYparxousaBrushDashColor As String
    ''' <summary>
    ''' Saved to and loaded from the AutoXrewsi column.
    ''' </summary>
    Private mblnAutoXrewsiAstheni As Boolean
    Private mblnAllwaysVisible As Boolean
    Private mblnErgasiaFragmou As Boolean
    Private mblnSxediasiTouEvrous As Boolean
    Private mblnImplantInfo As Boolean
    ''' <summary>
    ''' When True at the time of Prosthiki or Metavoli, the write also sets DEFAULT_FOR_INVOICE to
    ''' False on every row with a different ID.
    ''' </summary>
    Private _DefaultForInvoice As Boolean

    Property DefaultForInvoice() As Boolean
        Get
            Return Me._DefaultForInvoice
        End Get

        Set(value As Boolean)
            Me._DefaultForInvoice = value
        End Set
    End Property
    Public Property ID() As String
        Get
            Return mstrID
        End Get
        Set(ByVal value As String)
            mstrID = value
        End Set
    End Property
    Public Property Description() As String
        Get
            Return mstrDescription
        End Get
        Set(ByVal value As String)
            mstrDescription = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the description, so the object shows as its description wherever ToString is used,
    ''' for example as an item in a list control.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return mstrDescription
    End Function
    Public Property DesignStyle() As String
        Get
            Return mstrDesignStyle
        End Get
        Set(ByVal value As String)
            mstrDesignStyle = value
        End Set
    End Property
    ''' <summary>
    ''' SetLastSelected uses a category number to clear LastSelected on all rows of that category.
    ''' </summary>
    Public Property WorkCategory() As Integer
        Get
            Return mWorkCategory
        End Get
        Set(ByVal value As Integer)
            mWorkCategory = value
        End Set
    End Property
    Public Property Price() As String
        Get
            Return mstrPrice
        End Get
        Set(ByVal value As String)
            mstrPrice = value
        End Set
    End Property
    Public Property LastSelected() As Boolean
        Get
            Return mblnLastSelected
        End Get
        Set(ByVal value As Boolean)
            mblnLastSelected = value
        End Set
    End Property
    Public Property exeiImage() As Boolean
        Get
            Return mblnExeiImage
        End Get
        Set(ByVal value As Boolean)
            mblnExeiImage = value
        End Set
    End Property
    Public Property EpilogiGefyras() As Boolean
        Get
            Return mblEplogiGefyras
        End Get
        Set(ByVal value As Boolean)
            mblEplogiGefyras = value
        End Set
    End Property
    Public Property DashStyle() As modEnums.TreatmentDashStyle
        Get
            Return mDashStyle
        End Get
        Set(ByVal value As modEnums.TreatmentDashStyle)
            mDashStyle = value
        End Set
    End Property
    Public Property XrwmaYparxousa() As String
        Get
            Return mXrwmaYparxousa
        End Get
        Set(ByVal value As String)
            mXrwmaYparxousa = value
        End Set
    End Property
    Public Property XrwmaPlano() As String
        Get
            Return mXrwmaPlano
        End Get
        Set(ByVal value As String)
            mXrwmaPlano = value
        End Set
    End Property
    Public Property Gemisma() As Boolean
        Get
            Return mblnGemisma
        End Get
        Set(ByVal value As Boolean)
            mblnGemisma = value
        End Set
    End Property
    ''' <summary>
    ''' Chooses the case in GetBrush; it is stored as its numeric value and read back with CInt.
    ''' </summary>
    Public Property Brush() As modEnums.TreatmentBrush
        Get
            Return mBrush
        End Get
        Set(ByVal value As modEnums.TreatmentBrush)
            mBrush = value
        End Set
    End Property
    Public Property TransparentGemismatos() As String
        Get
            Return mstrTransparentGemismatos
        End Get
        Set(ByVal value As String)
            mstrTransparentGemismatos = value
        End Set
    End Property
    Public Property TransparentPerigrammatos() As String
        Get
            Return mstrTransparentPerigrammatos
        End Get
        Set(ByVal value As String)
            mstrTransparentPerigrammatos = value
        End Set
    End Property
    Public Property Perigramma() As Boolean
        Get
            Return mblnPerigramma
        End Get
        Set(ByVal value As Boolean)
            mblnPerigramma = value
        End Set
    End Property
    Public Property SxedioBrushDashColor() As String
        Get
            Return mSxedioBrushDashColor
        End Get
        Set(ByVal value As String)
            mSxedioBrushDashColor = value
        End Set
    End Property
    Public Property YparxousaBrushDashColor() As String
        Get
            Return mYparxousaBrushDashColor
        End Get
        Set(ByVal value As String)
            mYparxousaBrushDashColor = value
        End Set
    End Property
    Public Property AutoXrewsiAstheni() As Boolean
        Get
            Return mblnAutoXrewsiAstheni
        End Get
        Set(ByVal value As Boolean)
            mblnAutoXrewsiAstheni = value
        End Set
    End Property
    Public Property AllwaysVisible() As Boolean
        Get
            Return mblnAllwaysVisible
        End Get
        Set(ByVal value As Boolean)
            mblnAllwaysVisible = value
        End Set
    End Property

    Public Property ErgasiaFragmou() As Boolean
        Get
            Return mblnErgasiaFragmou
        End Get
        Set(ByVal value As Boolean)
            mblnErgasiaFragmou = value

        End Set
    End Property
    Public Property SxediasiTouEvrous() As Boolean
        Get
            Return mblnSxediasiTouEvrous
        End Get
        Set(ByVal value As Boolean)
            mblnSxediasiTouEvrous = value
        End Set
    End Property
    Public Property ImplantInfo() As Boolean
        Get
            Return mblnImplantInfo
        End Get
        Set(ByVal value As Boolean)
            mblnImplantInfo = value
        End Set
    End Property

    Public Property EmfanisiStoEvros() As Boolean
        Get

            Return mblnEmfanisiStoEvros
        End Get
        Set(ByVal value As Boolean)
            mblnEmfanisiStoEvros = value
        End Set
    End Property
    Private mblnEmfanisiStoEvros As Boolean
    ''' <summary>
    ''' Sets no defaults: strings start as Nothing, flags as False and numbers as zero until the
    ''' caller or LipsiStixeiwn fills them.
    ''' </summary>
    Public Sub New(ByVal oDB As DataWrk.cData)
        objDB = oDB
    End Sub
    Public Sub Prosthiki()
        Dim strSQL(1) As String
        Dim objDF As New DataWrk.DataFunctions
        ' Any ID already set on the object is replaced by a new one from the database, and the
        ' clearing statement below excludes this new ID.
        ID = objDB.GetNewID()
        ' The column list and the VALUES list must stay in the same order. Only Description is
        ' quoted, after GetStrForSQL; Price goes through GetDblForSQL, each flag through
        ' DBFace.GetBool, and every other value is concatenated as it stands.
        strSQL(0) = "INSERT INTO TreatmentWorks(ID,Description,DesignStyle,WorkCategory,Price,LastSelected,exeiImage,DashStyle,XrwmaYparxousa,XrwmaPlano,Gemisma,Brush,PosostoTransparent,Perigramma,SxedioBrushDashColor,YparxousaBrushDashColor,AutoXrewsi,PosostoTransparentPerigramma,YparxousaPerigrammaColor,SxedioPerigrammaColor,BrushDashColorTransparency,EpilogiGefyras,AllouPerigrammaColor,AllouBrushDashColor,XrwmaAllou,ALLWAYS_VISIBLE,ERGASIA_FRAGMOY,EMFANISI_STO_EVROS,SXEDIASI_TOU_EVROUS,IMPLANT_INFO, DEFAULT_FOR_INVOICE) VALUES (" & ID & ",'" & DataWrk.DataFunctions.GetStrForSQL(Description) & "'," & DesignStyle & "," & CStr(WorkCategory) & "," & objDF.GetDblForSQL(Price) & "," & objDB.DBFace.GetBool(LastSelected) & "," & objDB.DBFace.GetBool(exeiImage) & "," & DashStyle & "," & XrwmaYparxousa & "," & XrwmaPlano & "," & objDB.DBFace.GetBool(Gemisma) & "," & Brush & "," & TransparentGemismatos & "," & objDB.DBFace.GetBool(Perigramma) & "," & SxedioBrushDashColor & "," & YparxousaBrushDashColor & "," & objDB.DBFace.GetBool(AutoXrewsiAstheni) & "," & TransparentPerigrammatos & "," & YparxousaPerigrammaColor & "," & SxedioPerigrammaColor & "," & BrushDashColorTrancparency & "," & objDB.DBFace.GetBool(mblEplogiGefyras) & "," & AllouPerigrammaColor & "," & AllouBrushDashColor & "," & XrwmaAllou & "," & objDB.DBFace.GetBool(AllwaysVisible) & "," & objDB.DBFace.GetBool(ErgasiaFragmou) & "," & objDB.DBFace.GetBool(EmfanisiStoEvros) & "," & objDB.DBFace.GetBool(SxediasiTouEvrous) & "," & objDB.DBFace.GetBool(ImplantInfo) & "," & objDB.DBFace.GetBool(DefaultForInvoice) & ")"
        ' Built every time but only run when this row is the invoice default; here the GetBool
        ' result is placed inside quotes.
        strSQL(1) = $"UPDATE TREATMENTWORKS SET DEFAULT_FOR_INVOICE='{objDB.DBFace.GetBool(False)}' WHERE ID <> {Me.ID}"
        Try
            ' With the flag set, both statements go through ExecuteSQLArray, the insert first;
            ' otherwise only the insert runs, and other rows keep their flags.
            If DefaultForInvoice Then
                objDB.ExecuteSQLArray(strSQL)
            Else
                objDB.ExecuteSQL(strSQL(0), Nothing)
            End If
        Catch ex As Exception
            ' Any database failure reaches the caller; nothing is handled here.
            Throw (ex)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False and deletes nothing while a PatientTreatment row refers to this ID; returns
    ''' True after the delete runs, even if no row had that ID.
    ''' </summary>
    Public Function Diagrafi() As Boolean
        Dim strSQL As String
        Try
            If BelongsInAstheni() = False Then
                strSQL = "DELETE FROM TreatmentWorks WHERE ID = " & ID
                objDB.ExecuteSQL(strSQL, Nothing)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' True when at least one PatientTreatment row has this ID in TreatmentWork, because Read
    ''' returns True only when a first row exists.
    ''' </summary>
    Public Function BelongsInAstheni() As Boolean
        Dim objRead As IDataReader
        Dim strSQL As String = "SELECT TreatmentWork FROM PatientTreatment WHERE TreatmentWork = " & ID
        Try
            objRead = objDB.GetDataReader(strSQL, Nothing)
            Return objRead.Read
        Catch ex As Exception
            Throw (ex)
        Finally
            ' Runs after the Return value has been computed, so the reader is closed on success
            ' and on error alike.
            If objRead IsNot Nothing Then objRead.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns CREATED_AT from one invoice line with this treatment ID, or Nothing when there is
    ''' none. With no ORDER BY, which matching line is used is up to the database.
    ''' </summary>
    Public Function HasRelatedInvoiceLine() As Date?
        Dim strSQL As String = "SELECT FIRST 1 CREATED_AT FROM INVOICE_LINES WHERE TREATMENT_ID = " & ID
        ' The Using block disposes the reader on both exits: the early Return and falling through.
        Using reader As IDataReader = objDB.GetDataReader(strSQL)
            If reader.Read Then
                Return CDate(reader("CREATED_AT"))
            End If
        End Using

        Return Nothing
    End Function

    ''' <summary>
    ''' Overwrites every column of the row whose ID equals this object's ID, so ID must already be
    ''' loaded or set; ID is also written back to itself unchanged.
    ''' </summary>
    Public Sub Metavoli()
        Dim strSQL(1) As String
        Dim objDF As New DataWrk.DataFunctions
        ' Covers the same columns as the insert in Prosthiki; a new column needs adding to both
        ' statements and to LipsiStixeiwn.
        strSQL(0) = "UPDATE TreatmentWorks SET " &
                "ID=" & ID & "," &
                "Description='" & DataWrk.DataFunctions.GetStrForSQL(Description) & "'," &
                "DesignStyle=" & DesignStyle & "," &
                "WorkCategory=" & CStr(WorkCategory) & "," &
                "Price=" & objDF.GetDblForSQL(Price) & "," &
                "LastSelected = " & objDB.DBFace.GetBool(LastSelected) & "," &
                "exeiImage = " & objDB.DBFace.GetBool(exeiImage) & "," &
                "DashStyle=" & DashStyle & "," &
                "XrwmaYparxousa=" & XrwmaYparxousa & "," &
                "XrwmaPlano=" & XrwmaPlano & "," &
                "Gemisma=" & objDB.DBFace.GetBool(Gemisma) & "," &
                "Brush=" & Brush & "," &
                "PosostoTransparent=" & TransparentGemismatos & "," &
                "Perigramma=" & objDB.DBFace.GetBool(Perigramma) & "," &
                "SxedioBrushDashColor=" & SxedioBrushDashColor & "," &
                "YparxousaBrushDashColor=" & YparxousaBrushDashColor & "," &
                "AutoXrewsi=" & objDB.DBFace.GetBool(AutoXrewsiAstheni) & "," &
                " PosostoTransparentPerigramma=" & TransparentPerigrammatos & "," &
                " YparxousaPerigrammaColor=" & YparxousaPerigrammaColor & "," &
                " SxedioPerigrammaColor=" & SxedioPerigrammaColor & "," &
                "BrushDashColorTransparency=" & BrushDashColorTrancparency & "," &
                "EpilogiGefyras=" & objDB.DBFace.GetBool(mblEplogiGefyras) & "," &
                "AllouPerigrammaColor=" & AllouPerigrammaColor & "," &
                "AllouBrushDashColor=" & AllouBrushDashColor & "," &
                "XrwmaAllou=" & XrwmaAllou & " " &
                ",ALLWAYS_VISIBLE=" & objDB.DBFace.GetBool(AllwaysVisible) & " " &
                ",ERGASIA_FRAGMOY=" & objDB.DBFace.GetBool(ErgasiaFragmou) & " " &
                ",EMFANISI_STO_EVROS=" & objDB.DBFace.GetBool(EmfanisiStoEvros) & " " &
                ",SXEDIASI_TOU_EVROUS=" & objDB.DBFace.GetBool(SxediasiTouEvrous) & " " &
                ",IMPLANT_INFO =" & objDB.DBFace.GetBool(ImplantInfo) & " " &
                ",DEFAULT_FOR_INVOICE =" & objDB.DBFace.GetBool(DefaultForInvoice) & " " &
                "WHERE ID=" & ID

        ' Same clearing statement as in Prosthiki. If no row has this ID, the UPDATE above changes
        ' nothing and, with the flag set, this still clears the flag on all other rows.
        strSQL(1) = $"UPDATE TREATMENTWORKS SET DEFAULT_FOR_INVOICE='{objDB.DBFace.GetBool(False)}' WHERE ID <> {Me.ID}"
        Try
            ' With the flag set, the update runs first and then the clearing; otherwise only the
            ' update runs.
            If Me.DefaultForInvoice Then
                objDB.ExecuteSQLArray(strSQL)
            Else
                objDB.ExecuteSQL(strSQL(0), Nothing)
            End If
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
    ''' <summary>
    ''' The ID parameter hides the ID property, so this renames whichever row is passed, and the
    ''' object's own Description property stays unchanged.
    ''' </summary>
    Public Sub MetavoliDescription(ByVal ID As String, ByVal newDescription As String)
        Dim objDF As New DataWrk.DataFunctions
        Dim str As String = "UPDATE TreatmentWorks SET " &
                "Description='" & DataWrk.DataFunctions.GetStrForSQL(newDescription) & "'" &
        " WHERE ID=" & ID
        Try
            ' The description is escaped by GetStrForSQL and quoted; the ID is concatenated as
            ' given.
            objDB.ExecuteSQL(str, Nothing)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
    ''' <summary>
    ''' Loads every property from the row with the given ID, replacing whatever the object held,
    ''' including ID itself.
    ''' </summary>
    Public Sub LipsiStixeiwn(ByVal strID As String)
        Dim objRead As IDataReader
        Dim mstrSQL As String = "SELECT * FROM TreatmentWorks WHERE ID = " & strID
        Try
            objRead = objDB.GetDataReader(mstrSQL, Nothing)
            ' The result of Read is not checked; if no row matches, reading the first column
            ' raises an error, which is passed on to the caller.
            objRead.Read()
            ID = objRead("ID").ToString()
            Description = objRead("Description").ToString()
            DesignStyle = objRead("DesignStyle").ToString()
            ' Numeric and flag columns are read as text and converted with CInt and CBool, so a
            ' null in one of those columns fails the conversion and the load.
            WorkCategory = CInt(objRead("WorkCategory").ToString())
            Price = objRead("Price").ToString()
            LastSelected = CBool(objRead("LastSelected").ToString())
            exeiImage = CBool(objRead("exeiImage").ToString())
            ' The Integer from CInt is converted implicitly to the TreatmentDashStyle enum; Brush
            ' below works the same way.
            DashStyle = CInt(objRead("dashstyle").ToString())
            XrwmaYparxousa = objRead("XrwmaYparxousa").ToString()
            XrwmaPlano = objRead("XrwmaPlano").ToString()
            Gemisma = CBool(objRead("Gemisma").ToString())
            Brush = CInt(objRead("Brush").ToString())
            TransparentGemismatos = objRead("PosostoTransparent").ToString()
            Perigramma = CBool(objRead("Perigramma").ToString())
            SxedioBrushDashColor = objRead("SxedioBrushDashColor").ToString()
            YparxousaBrushDashColor = objRead("YparxousaBrushDashColor").ToString()
            AutoXrewsiAstheni = CBool(objRead("AutoXrewsi").ToString())
            TransparentPerigrammatos = objRead("PosostoTransparentPerigramma").ToString()
            YparxousaPerigrammaColor = objRead("YparxousaPerigrammaColor").ToString()
            SxedioPerigrammaColor = objRead("SxedioPerigrammaColor").ToString()
            BrushDashColorTrancparency = objRead("BrushDashColorTransparency").ToString()
            EpilogiGefyras = CBool(objRead("EpilogiGefyras").ToString())
            AllouPerigrammaColor = objRead("AllouPerigrammaColor").ToString()
            AllouBrushDashColor = objRead("AllouBrushDashColor").ToString()
            XrwmaAllou = objRead("XrwmaAllou").ToString()
            ' These five flags are assigned from the column value without an explicit CBool,
            ' relying on Visual Basic's implicit conversion.
            AllwaysVisible = objRead("ALLWAYS_VISIBLE")
            ErgasiaFragmou = objRead("ERGASIA_FRAGMOY")
            EmfanisiStoEvros = objRead("EMFANISI_STO_EVROS")
            SxediasiTouEvrous = objRead("SXEDIASI_TOU_EVROUS")
            ImplantInfo = objRead("IMPLANT_INFO")
            DefaultForInvoice = CBool(objRead("DEFAULT_FOR_INVOICE"))
        Catch ex As Exception
            Throw (ex)
        Finally
            ' Closes the reader on both success and failure; properties already set before a
            ' failure keep their new values.
            If objRead IsNot Nothing Then objRead.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the description of the given row and, as a side effect, also stores it in this
    ''' object's Description property.
    ''' </summary>
    Public Function LipsiMonoDescription(ByVal strTreatmentID As String) As String
        Dim objRead As IDataReader
        Dim objCMD As IDbCommand
        Dim mstrSQL As String = "SELECT Description FROM TreatmentWorks " &
        "WHERE ID = " & strTreatmentID
        Try
            ' objCMD is passed without a value; the Finally block disposes it only if it is not
            ' Nothing by then.
            objRead = objDB.GetDataReader(mstrSQL, objCMD)
            ' As in LipsiStixeiwn, an ID with no row makes the column read fail and the error
            ' reaches the caller.
            objRead.Read()
            Description = objRead("Description").ToString()
            Return Description
        Catch ex As Exception
            Throw (ex)
        Finally
            If objRead IsNot Nothing Then
                objRead.Close()
                objRead.Dispose()
            End If
            If objCMD IsNot Nothing Then objCMD.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Marks one row as the last selected within a category. The order matters: clearing runs
    ''' first, so the row set next stays selected; the reverse order would clear it again if it is
    ''' in that category.
    ''' </summary>
    Public Sub SetLastSelected(ByVal strID As String, ByVal WorkCategory As Integer)
        Dim strSQL(1) As String
        ' For example, with rows 10 and 12 in category 3 and row 10 marked, SetLastSelected("12",
        ' 3) first clears both rows, then marks 12.
        strSQL(0) = "UPDATE TreatmentWorks SET " &
                "LastSelected = " & objDB.DBFace.GetBool(False) &
                " WHERE WorkCategory=" & WorkCategory
        ' If strID belongs to a category other than the one passed, that category is never
        ' cleared, so its earlier marked row stays marked too.
        strSQL(1) = "UPDATE TreatmentWorks SET " &
                "LastSelected = " & objDB.DBFace.GetBool(True) &
                " WHERE ID=" & strID
        Try
            ' Both statements go through ExecuteSQLArray together, in array order.
            objDB.ExecuteSQLArray(strSQL)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub
    ''' <summary>
    ''' True only when Read finds a row with the given ID; the result does not depend on this
    ''' object's own ID.
    ''' </summary>
    Public Function Exists(ByVal TreatmentWorkID As String) As Boolean
        Dim objRead As IDataReader
        Dim strSQL As String = "SELECT ID FROM TreatmentWorks WHERE ID = " & TreatmentWorkID
        Try
            objRead = objDB.GetDataReader(strSQL, Nothing)
            If objRead.Read = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Throw (ex)
        Finally
            If objRead IsNot Nothing Then objRead.Close()
        End Try
    End Function
    ''' <summary>
    ''' Shared, so it needs no instance; it returns the first row whose DEFAULT_FOR_INVOICE equals
    ''' GetBool(True), or Nothing when no row carries the flag.
    ''' </summary>
    Public Shared Function GetDefaultInvoiceTreatment(objDB As DataWrk.cData) As cTreatmentWork
        Dim sql As String = "SELECT ID, DESCRIPTION, PRICE FROM TreatmentWorks WHERE DEFAULT_FOR_INVOICE = @DEFAULT_FOR_INVOICE"
        Dim result As cTreatmentWork
        ' The flag value is bound as a command parameter rather than concatenated into the text,
        ' and the command runs on objDB.Connection directly.
        Using cmd As IDbCommand = objDB.Connection.CreateCommand()
            Dim parameter As IDataParameter = cmd.CreateParameter
            parameter.ParameterName = "@DEFAULT_FOR_INVOICE"
            parameter.Value = objDB.DBFace.GetBool(True)
            cmd.Parameters.Add(parameter)
            cmd.CommandText = sql

            Using reader As IDataReader = cmd.ExecuteReader
                ' Only the first matching row is read, even if more than one row has the flag.
                If reader.Read Then
                    ' Only ID, Description and Price are filled; every other property keeps its
                    ' constructor default, so a caller needing the rest must call LipsiStixeiwn on
                    ' the returned ID.
                    result = New cTreatmentWork(objDB)
                    result.ID = reader("ID").ToString()
                    result.Description = reader("Description").ToString()
                    result.Price = reader("Price").ToString()

                End If

                reader.Close()
            End Using
        End Using

        Return result

    End Function
    ''' <summary>
    ''' Each call creates a new brush, which the caller owns and must dispose. Solid uses only
    ''' backColor; every hatch style draws its pattern in foreColor over backColor.
    ''' </summary>
    Public Function GetBrush(ByVal backColor As Color, foreColor As Color) As System.Drawing.Brush
        Select Case Me.Brush
            Case modEnums.TreatmentBrush.Solid
                Return New SolidBrush(backColor)
            Case modEnums.TreatmentBrush.BackwardDiagonal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.BackwardDiagonal, foreColor, backColor)
            Case modEnums.TreatmentBrush.DarkDownwardDiagonal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DarkDownwardDiagonal, foreColor, backColor)
            Case modEnums.TreatmentBrush.DarkHorizontal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DarkHorizontal, foreColor, backColor)
            Case modEnums.TreatmentBrush.DarkUpwardDiagonal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DarkUpwardDiagonal, foreColor, backColor)
            Case modEnums.TreatmentBrush.DarkVertical
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DarkVertical, foreColor, backColor)
            Case modEnums.TreatmentBrush.DashedDownwardDiagonal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DashedDownwardDiagonal, foreColor, backColor)
            Case modEnums.TreatmentBrush.DashedHorizontal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DashedHorizontal, foreColor, backColor)
            Case modEnums.TreatmentBrush.DashedUpwardDiagonal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DashedUpwardDiagonal, foreColor, backColor)
            Case modEnums.TreatmentBrush.DashedVertical
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DashedVertical, foreColor, backColor)
            Case modEnums.TreatmentBrush.DiagonalBrick
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DiagonalBrick, foreColor, backColor)
            Case modEnums.TreatmentBrush.DiagonalCross
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DiagonalCross, foreColor, backColor)
            Case modEnums.TreatmentBrush.Divot
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Divot, foreColor, backColor)
            Case modEnums.TreatmentBrush.DottedDiamond
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DottedDiamond, foreColor, backColor)
            Case modEnums.TreatmentBrush.DottedGrid
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.DottedGrid, foreColor, backColor)
            Case modEnums.TreatmentBrush.ForwardDiagonal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.ForwardDiagonal, foreColor, backColor)
            Case modEnums.TreatmentBrush.Horizontal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Horizontal, foreColor, backColor)
            Case modEnums.TreatmentBrush.HorizontalBrick
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.HorizontalBrick, foreColor, backColor)
            Case modEnums.TreatmentBrush.LargeCheckerBoard
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LargeCheckerBoard, foreColor, backColor)
            Case modEnums.TreatmentBrush.LargeConfetti
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LargeConfetti, foreColor, backColor)
            Case modEnums.TreatmentBrush.LargeGrid
                ' HatchStyle.Cross has the same value in the HatchStyle enum as LargeGrid, so this
                ' gives the large grid pattern.
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Cross, foreColor, backColor)
            Case modEnums.TreatmentBrush.LightDownwardDiagonal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LightDownwardDiagonal, foreColor, backColor)
            Case modEnums.TreatmentBrush.LightHorizontal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LightHorizontal, foreColor, backColor)
            Case modEnums.TreatmentBrush.LightUpwardDiagonal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LightUpwardDiagonal, foreColor, backColor)
            Case modEnums.TreatmentBrush.LightVertical
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.LightVertical, foreColor, backColor)
            Case modEnums.TreatmentBrush.NarrowHorizontal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.NarrowHorizontal, foreColor, backColor)
            Case modEnums.TreatmentBrush.NarrowVertical
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.NarrowVertical, foreColor, backColor)
            Case modEnums.TreatmentBrush.OutlinedDiamond
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.OutlinedDiamond, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent05
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent05, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent10
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent10, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent20
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent20, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent25
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent25, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent30
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent30, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent40
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent40, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent50
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent50, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent60
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent60, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent70
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent70, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent75
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent75, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent80
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent80, foreColor, backColor)
            Case modEnums.TreatmentBrush.Percent90
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Percent90, foreColor, backColor)
            Case modEnums.TreatmentBrush.Plaid
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Plaid, foreColor, backColor)
            Case modEnums.TreatmentBrush.Shingle
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Shingle, foreColor, backColor)
            Case modEnums.TreatmentBrush.SmallCheckerBoard
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.SmallCheckerBoard, foreColor, backColor)
            Case modEnums.TreatmentBrush.SmallConfetti
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.SmallConfetti, foreColor, backColor)
            Case modEnums.TreatmentBrush.SmallGrid
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.SmallGrid, foreColor, backColor)
            Case modEnums.TreatmentBrush.SolidDiamond
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.SolidDiamond, foreColor, backColor)
            Case modEnums.TreatmentBrush.Sphere
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Sphere, foreColor, backColor)
            Case modEnums.TreatmentBrush.Trellis
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Trellis, foreColor, backColor)
            Case modEnums.TreatmentBrush.Vertical
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Vertical, foreColor, backColor)
            Case modEnums.TreatmentBrush.Wave
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Wave, foreColor, backColor)
            Case modEnums.TreatmentBrush.Weave
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.Weave, foreColor, backColor)
            Case modEnums.TreatmentBrush.WideDownwardDiagonal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.WideDownwardDiagonal, foreColor, backColor)
            Case modEnums.TreatmentBrush.WideUpwardDiagonal
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.WideUpwardDiagonal, foreColor, backColor)
            Case modEnums.TreatmentBrush.ZigZag
                Return New Drawing2D.HatchBrush(Drawing2D.HatchStyle.ZigZag, foreColor, backColor)
            ' A Brush value that no case matches returns Nothing, so callers need to check the
            ' result before painting with it.
            Case Else
                Return Nothing
        End Select
    End Function
End Class
