' Loads a patient's PatientTreatment rows into a list of cPatientTreatment objects through the
' cData connection in oDB, which must be set before any load call. Each load overload builds its
' own SELECT and clears the list. It then creates an object for every row, lets
' FillObjectFromDataReader copy the common columns into it, and adds it. The overloads differ only
' in filter and order: by patient, by patient and category, by date range, or the latest rows
' carrying a photo.
Imports DataWrk
Imports System.Collections.Generic
Imports GenLib.modPublicFunctions
Imports GenLib.modEnums
Public Class cPatientTreatmentCollection
    Inherits CollectionBase

    Private ObjDB As cData

    Public Sub Add(ByVal oPatientTreatment As cPatientTreatment)
        Me.List.Add(oPatientTreatment)
    End Sub

    Default Public Property Items(ByVal iIndex As Integer) As cPatientTreatment
        Get
            Return CType(Me.List.Item(iIndex), cPatientTreatment)
        End Get
        Set(ByVal Value As cPatientTreatment)
            Me.List.Item(iIndex) = Value
        End Set
    End Property

    Public Property oDB() As cData
        Get
            Return Me.ObjDB
        End Get
        Set(ByVal value As cData)
            Me.ObjDB = value
        End Set
    End Property

    Public Sub LoadPatientTreatmentsInCollection(ByVal PatientID As String)
        Dim objCmd As System.Data.IDbCommand
        Dim objDR As System.Data.IDataReader
        ' CInt turns the PatientID text into an integer before it joins the SQL, so non-numeric
        ' text throws before any query runs. Sorting by ToothNumber groups each tooth's
        ' treatments, DateAdded and z_order order them within that tooth, and ID settles any
        ' remaining ties.
        Dim strSQL As String = "SELECT * FROM PatientTreatment WHERE PatientID=" & CInt(PatientID) & " ORDER BY ToothNumber,DateAdded,z_order,ID ASC"

        Dim PatientTreatment As cPatientTreatment

        ' The list is emptied before the query, so a failed read leaves only the rows added before
        ' the error.
        Me.List.Clear()

        Try
            objDR = Me.ObjDB.GetDataReader(strSQL, objCmd)
            While objDR.Read
                PatientTreatment = New cPatientTreatment
                FillObjectFromDataReader(objDR, PatientTreatment)
                Add(PatientTreatment)
            End While
        Catch ex As Exception

            Throw ex
        Finally
            If objDR IsNot Nothing AndAlso objDR.IsClosed = False Then
                objDR.Close()
                objDR.Dispose()
            End If
            If objCmd IsNot Nothing Then objCmd.Dispose()
        End Try
    End Sub

    Public Sub LoadPatientTreatmentsInCollectionDraw(ByVal PatientID As String, ByVal lTreatmentCategory As TreatmentCategory)
        Dim objDR As System.Data.IDataReader
        Dim strSQL As String
        Dim PatientTreatment As cPatientTreatment

        ' OlesOiErgasies drops the category filter and returns treatments of every category. Any
        ' other value adds a match on the enum's Short value. Both forms order rows by date
        ' without grouping them by tooth.
        If lTreatmentCategory = TreatmentCategory.OlesOiErgasies Then
            strSQL = "SELECT * FROM PatientTreatment WHERE PatientID=" & CInt(PatientID) & " ORDER BY DateAdded,z_order,ID ASC"
        Else
            strSQL = "SELECT * FROM PatientTreatment WHERE PatientID=" & CInt(PatientID) & " AND Treatmentcategory=" & CType(lTreatmentCategory, Short) & " ORDER BY DateAdded,z_order,ID ASC"
        End If

        Me.List.Clear()

        Try
            objDR = Me.ObjDB.GetDataReader(strSQL)
            While objDR.Read
                PatientTreatment = New cPatientTreatment
                FillObjectFromDataReader(objDR, PatientTreatment)
                Add(PatientTreatment)
            End While
        Catch ex As Exception
            Throw ex
        Finally
            If objDR IsNot Nothing AndAlso objDR.IsClosed = False Then
                objDR.Close()
            End If
        End Try
    End Sub


    Public Sub LoadPatientTreatmentsInCollection(ByVal PatientID As String, ByVal apo As String, ByVal ews As String)
        Dim objDR As System.Data.IDataReader
        ' Both DateAdded bounds are inclusive. Each bound has its single quotes doubled and sits
        ' inside a quoted literal, so it must be in a date format the database accepts. With no
        ' ORDER BY, row order is left to the database.
        Dim strSQL As String = "SELECT * FROM PatientTreatment WHERE PatientID=" & CInt(PatientID) & " AND DateAdded>='" & Replace(apo, "'", "''") & "' AND DateAdded<='" & Replace(ews, "'", "''") & "'"

        Dim PatientTreatment As cPatientTreatment

        Me.List.Clear()

        Try
            objDR = Me.ObjDB.GetDataReader(strSQL)
            While objDR.Read
                PatientTreatment = New cPatientTreatment
                FillObjectFromDataReader(objDR, PatientTreatment)
                Add(PatientTreatment)
            End While
        Catch ex As Exception
            Throw ex
        Finally
            If objDR IsNot Nothing AndAlso objDR.IsClosed = False Then
                objDR.Close()
            End If
        End Try
    End Sub

    Public Sub LoadPatientTreatmentsInCollection(ByVal items As Integer, ByVal PatientID As Integer)

        Dim objDR As System.Data.IDataReader
        Dim strClause As String = Me.ObjDB.DBFace.GetClause(IDBFace.CLAUSE.NO_LOCK)
        Dim strSQL As String
        Dim PatientTreatment As cPatientTreatment

        ' A PatientID of -1 drops the patient filter and returns photo rows for every patient. In
        ' both forms the NO_LOCK clause text and then the items count are written straight after
        ' SELECT, and results come newest first.
        If PatientID = -1 Then
            strSQL = String.Format("SELECT {1} {0} PatientTreatment.*, Astheneis.Onoma, Astheneis.Eponimo FROM PatientTreatment LEFT JOIN Astheneis ON PatientTreatment.PatientID=Astheneis.ID WHERE PatientTreatment.Photo IS NOT NULL ORDER BY DateAdded Desc", items, strClause)
        Else
            strSQL = String.Format("SELECT {2} {0} PatientTreatment.*, Astheneis.Onoma, Astheneis.Eponimo FROM PatientTreatment LEFT JOIN Astheneis ON PatientTreatment.PatientID=Astheneis.ID WHERE PatientID={1} AND PatientTreatment.Photo IS NOT NULL ORDER BY DateAdded Desc", items, PatientID, strClause)
        End If

        Me.List.Clear()

        Try
            objDR = Me.ObjDB.GetDataReader(strSQL)
            While objDR.Read
                PatientTreatment = New cPatientTreatment
                FillObjectFromDataReader(objDR, PatientTreatment)
                ' The Photo cast never meets DBNull because the WHERE clause excludes null photos.
                ' The LEFT JOIN keeps treatments that have no Astheneis match, and their null
                ' names become empty strings through & "".
                PatientTreatment.PhotoByteArray = CType(objDR.Item("Photo"), Byte())
                PatientTreatment.AstheniOnoma = objDR.Item("Onoma") & ""
                PatientTreatment.AstheniEponimo = objDR.Item("Eponimo") & ""
                Add(PatientTreatment)
            End While
        Catch ex As Exception
            Throw ex
        Finally
            If objDR IsNot Nothing AndAlso objDR.IsClosed = False Then
                objDR.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Columns read with CStr, CBool, CDate or CInt must be non-null, since those conversions throw
    ''' on DBNull. Only Notes, GefyraApo, GefyraEws and z_order use &amp; "" to turn DBNull into an
    ''' empty string. Every SELECT that feeds this method must return all of these columns.
    ''' </summary>
    Private Sub FillObjectFromDataReader(ByVal DR As System.Data.IDataReader, ByVal oPT As cPatientTreatment)
        With oPT
            .ID = CStr(DR.Item("ID"))
            .ToothNumber = CStr(DR.Item("ToothNumber"))
            .TreatmentWork = CStr(DR.Item("TreatmentWork"))
            .TreatmentCategory = CType(DR.Item("Treatmentcategory"), TreatmentCategory)
            .DateAdded = CDate(DR.Item("DateAdded"))
            .Price = CStr(DR.Item("Price"))
            .PatientID = CStr(DR.Item("PatientID"))
            .Notes = DR.Item("Notes") & ""
            .AutoXrewsiAstheni = CBool(DR.Item("AutoXrewsi"))
            .Panw = CBool(DR.Item("Panw"))
            .Katw = CBool(DR.Item("Katw"))
            .Aristera = CBool(DR.Item("Aristera"))
            .Deksia = CBool(DR.Item("Deksia"))
            .KentroA = CBool(DR.Item("KentroA"))
            .KentroD = CBool(DR.Item("KentroD"))
            .Afxenika = CBool(DR.Item("Afxenika"))
            .Epifaneias = CBool(DR.Item("Epifaneias"))
            .Vothriou = CBool(DR.Item("Vothriou"))
            .GefyraApo = DR.Item("GefyraApo") & ""
            .GefyraEws = DR.Item("GefyraEws") & ""
            .z_order = DR.Item("z_order") & ""
            .PerioxiFragmou = CType(CInt(DR.Item("PERIOXI_FRAGMOU")), PerioxiFragmou)
        End With
    End Sub

End Class
