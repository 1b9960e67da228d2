Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' Base of the history panels (ctlIstoriko*) and of ctlPatientTreatmentDetails. The panel's
''' ctlFieldBase controls make up one record of GetTableName(): LoadData reads it into them, Save
''' writes their parameters back with one UPDATE OR INSERT. By default the record belongs to the
''' patient in Asthenis (ID and ID_ASTHENI = the patient's ID); ctlPatientTreatmentDetails
''' overrides the SQL and the key.
''' </summary>
Public Class ctlIstorikoBase
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Raised when a field of the panel changes, but not while the record is being loaded.
    ''' </summary>
    Public Event DataChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Private m_Asthenis As MainWrk.cAsthenis
    Private m_Loading As Boolean
    Private m_IsDirty As Boolean
    Private m_DeleteRecordIfAllFieldsEmpty As Boolean = True

    ''' <summary>
    ''' The patient whose record the panel shows. Setting it on a panel already shown reloads it.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Asthenis() As MainWrk.cAsthenis
        Get
            Return m_Asthenis
        End Get
        Set(ByVal value As MainWrk.cAsthenis)
            m_Asthenis = value
            If Me.Created Then LoadDataShowingErrors()
        End Set
    End Property

    ''' <summary>
    ''' When True, saving a panel whose fields are all empty deletes its record, so that a patient
    ''' counts as having this history only while something is filled in.
    ''' </summary>
    Public Property DeleteRecordIfAllFieldsEmpty() As Boolean
        Get
            Return m_DeleteRecordIfAllFieldsEmpty
        End Get
        Set(ByVal value As Boolean)
            m_DeleteRecordIfAllFieldsEmpty = value
        End Set
    End Property

    ''' <summary>
    ''' True after a field changed and until the record is loaded or saved again.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property IsDirty() As Boolean
        Get
            Return m_IsDirty
        End Get
        Set(ByVal value As Boolean)
            m_IsDirty = value
        End Set
    End Property

    ''' <summary>
    ''' LAST_MODIFIED of the loaded or saved record; Nothing when there is none.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property LastModified() As Nullable(Of Date)

    ''' <summary>
    ''' UPDATES_COUNTER of the record as loaded; each save adds one. CheckConcurrency compares it
    ''' with the stored one.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property UpdatesCounter() As Integer

#Region " Overridables "

    ''' <summary>
    ''' The history table: "ISTORIKO_" and the name between "ctlIstoriko" and "Vold", e.g.
    ''' ctlIstorikoIatrikoVold saves to ISTORIKO_IATRIKO.
    ''' </summary>
    Public Overridable Function GetTableName() As String
        Dim sName As String = Me.GetType.Name
        If sName.StartsWith("ctlIstoriko") Then sName = sName.Substring("ctlIstoriko".Length)
        If sName.EndsWith("Vold") Then sName = sName.Substring(0, sName.Length - "Vold".Length)
        Return "ISTORIKO_" & sName.ToUpperInvariant
    End Function

    Public Overridable Function GetControllMinSize() As System.Drawing.Size
        Return Me.MinimumSize
    End Function

    Public Overridable Function GetLoadDataSQL() As String
        Return "SELECT * FROM " & GetTableName() & " WHERE ID_ASTHENI = @ID_ASTHENI"
    End Function

    ''' <summary>
    ''' {0} takes the column list and {1} the parameter list.
    ''' </summary>
    Public Overridable Function GetUpdateOrInsertSQL() As String
        Return "UPDATE OR INSERT INTO " & GetTableName() & " ({0}) VALUES ({1}) MATCHING (ID) RETURNING UPDATES_COUNTER"
    End Function

    ''' <summary>
    ''' Adds the key columns to the fields' parameters.
    ''' </summary>
    Public Overridable Sub CreateUpdateOrInsertParameters(ByVal dataParams As List(Of IDbDataParameter))
        dataParams.Add(New FbParameter("@ID", CInt(Asthenis.ID)))
        dataParams.Add(New FbParameter("@ID_ASTHENI", CInt(Asthenis.ID)))
        LastModified = Now
        dataParams.Add(New FbParameter("@LAST_MODIFIED", LastModified.Value))
    End Sub

    ''' <summary>
    ''' True when Save must first check that nobody else saved the record since it was loaded.
    ''' </summary>
    Public Overridable Function CheckConcurrency() As Boolean
        Return True
    End Function

#End Region

    Private Function HasPatient() As Boolean
        Return m_Asthenis IsNot Nothing AndAlso IsNumeric(m_Asthenis.ID) AndAlso CInt(m_Asthenis.ID) > 0
    End Function

    ''' <summary>
    ''' The ctlFieldBase controls of the panel; a field nested in another field is the outer
    ''' field's own business.
    ''' </summary>
    Private Function GetFields(ByVal parent As Control) As List(Of ctlFieldBase)
        Dim result As New List(Of ctlFieldBase)
        For Each ctl As Control In parent.Controls
            If TypeOf ctl Is ctlFieldBase Then
                result.Add(CType(ctl, ctlFieldBase))
            Else
                result.AddRange(GetFields(ctl))
            End If
        Next
        Return result
    End Function

    Friend Sub OnFieldDataChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If m_Loading Then Return
        m_IsDirty = True
        RaiseEvent DataChanged(sender, e)
    End Sub

    Private Sub ctlIstorikoBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadDataShowingErrors()
    End Sub

    Private Sub LoadDataShowingErrors()
        If Me.DesignMode Then Return
        Try
            LoadData()
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the record into the fields. The default SQL needs a saved patient.
    ''' </summary>
    Public Overridable Sub LoadData()
        Dim sSQL As String = GetLoadDataSQL()
        Dim bByPatient As Boolean = sSQL.Contains("@ID_ASTHENI")
        If PubObjDB Is Nothing OrElse (bByPatient AndAlso Not HasPatient()) Then Return

        m_Loading = True
        Try
            Using cmd As IDbCommand = PubObjDB.Connection.CreateCommand
                cmd.CommandText = sSQL
                If bByPatient Then cmd.Parameters.Add(New FbParameter("@ID_ASTHENI", CInt(m_Asthenis.ID)))
                Dim tbl As New DataTable
                Using reader As IDataReader = cmd.ExecuteReader
                    tbl.Load(reader)
                End Using
                ' A column kept under a cut name (ColumnName) is read under the field's full name.
                For Each fld As ctlFieldBase In GetFields(Me)
                    For Each p As IDbDataParameter In fld.GetDataParameters()
                        Dim sName As String = p.ParameterName.TrimStart("@"c)
                        If ColumnName(sName) <> sName AndAlso tbl.Columns.Contains(ColumnName(sName)) Then tbl.Columns(ColumnName(sName)).ColumnName = sName
                    Next
                Next
                Using record As IDataReader = tbl.CreateDataReader
                    If record.Read Then
                        For Each fld As ctlFieldBase In GetFields(Me)
                            fld.LoadData(record)
                        Next
                        UpdatesCounter = CInt(ReadColumn(record, "UPDATES_COUNTER", 0))
                        Dim oDate As Object = ReadColumn(record, "LAST_MODIFIED", Nothing)
                        LastModified = If(oDate Is Nothing, Nothing, New Nullable(Of Date)(CDate(oDate)))
                    Else
                        UpdatesCounter = 0
                        LastModified = Nothing
                    End If
                End Using
            End Using
            m_IsDirty = False
        Finally
            m_Loading = False
        End Try
    End Sub

    ''' <summary>
    ''' The column of a field's parameter: Firebird 3 names hold at most 31 characters, so a longer
    ''' name (the control's name and its suffix) is cut to that length.
    ''' </summary>
    Private Shared Function ColumnName(ByVal sParameterName As String) As String
        Dim sName As String = sParameterName.TrimStart("@"c)
        Return If(sName.Length > 31, sName.Substring(0, 31), sName)
    End Function

    Private Shared Function ReadColumn(ByVal record As IDataReader, ByVal sColumn As String, ByVal oDefault As Object) As Object
        For i As Integer = 0 To record.FieldCount - 1
            If String.Equals(record.GetName(i), sColumn, StringComparison.OrdinalIgnoreCase) Then
                Return If(record.IsDBNull(i), oDefault, record.GetValue(i))
            End If
        Next
        Return oDefault
    End Function

    ''' <summary>
    ''' Writes the fields back. Returns False when there is nothing to save to (no saved patient)
    ''' or another user saved the record in between.
    ''' </summary>
    Public Overridable Function Save() As Boolean
        Dim dataParams As List(Of IDbDataParameter) = New List(Of IDbDataParameter)
        For Each fld As ctlFieldBase In GetFields(Me)
            dataParams.AddRange(fld.GetDataParameters())
        Next

        Dim bByPatient As Boolean = GetLoadDataSQL().Contains("@ID_ASTHENI")
        If bByPatient AndAlso Not HasPatient() Then Return False

        If DeleteRecordIfAllFieldsEmpty AndAlso bByPatient AndAlso _
           dataParams.TrueForAll(Function(p) p.Value Is Nothing OrElse IsDBNull(p.Value)) Then
            Using cmd As IDbCommand = PubObjDB.Connection.CreateCommand
                cmd.CommandText = "DELETE FROM " & GetTableName() & " WHERE ID_ASTHENI = @ID_ASTHENI"
                cmd.Parameters.Add(New FbParameter("@ID_ASTHENI", CInt(m_Asthenis.ID)))
                cmd.ExecuteNonQuery()
            End Using
            UpdatesCounter = 0
            LastModified = Nothing
            m_IsDirty = False
            Return True
        End If

        If CheckConcurrency() AndAlso bByPatient Then
            Using cmd As IDbCommand = PubObjDB.Connection.CreateCommand
                cmd.CommandText = "SELECT UPDATES_COUNTER FROM " & GetTableName() & " WHERE ID_ASTHENI = @ID_ASTHENI"
                cmd.Parameters.Add(New FbParameter("@ID_ASTHENI", CInt(m_Asthenis.ID)))
                Dim oStored As Object = cmd.ExecuteScalar
                Dim nStored As Integer = If(oStored Is Nothing OrElse IsDBNull(oStored), 0, CInt(oStored))
                If nStored <> UpdatesCounter Then
                    MessageBox.Show(rm.GetString("ISTORIKO_ASTHENI_CONCURRENCY_UPDATE_ERROR"), PubAppName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
            End Using
        End If

        CreateUpdateOrInsertParameters(dataParams)
        dataParams.Add(New FbParameter("@UPDATES_COUNTER", UpdatesCounter + 1))

        Dim columns As New List(Of String)
        Dim values As New List(Of String)
        For Each p As IDbDataParameter In dataParams
            columns.Add(ColumnName(p.ParameterName))
            values.Add(p.ParameterName)
        Next

        Using cmd As IDbCommand = PubObjDB.Connection.CreateCommand
            cmd.CommandText = String.Format(GetUpdateOrInsertSQL(), String.Join(", ", columns.ToArray), String.Join(", ", values.ToArray))
            For Each p As IDbDataParameter In dataParams
                cmd.Parameters.Add(p)
            Next
            Dim oCounter As Object = cmd.ExecuteScalar
            UpdatesCounter = If(oCounter Is Nothing OrElse IsDBNull(oCounter), UpdatesCounter + 1, CInt(oCounter))
        End Using
        m_IsDirty = False
        Return True
    End Function

End Class
