' Stores one database record per synchronised calendar item, linking an Outlook entry ID to an
' appointment ID, a sync operation, a calendar path and a user key. AppointmentSyncHelper maps one
' row of the AppointmentSyncHelper table to its properties. Insert, Update and Delete write that
' row through ObjDB, and LoadObjectWithData or LoadObjectFromRow read it back.
' AppointmentSyncHelperDictionary queries sets of these rows for one user and calendar path,
' builds one object per row keyed by its Outlook entry ID, and passes each object its own
' connection. An empty user key is filled from CurrentUserID, which caches its value in a shared
' field.
Imports System.Collections.Generic
Imports System.Security.Principal
Imports System.Security.AccessControl

Public Class AppointmentSyncHelper
#Region " Attributes - Properties "

    Private fID As Integer, fUserID As String
    Private fOutlookEntryId As String
    Private fAppointmentID As Integer
    Private fSyncOperation As Operation
    Private fCalendarPath As String

    Private Shared sUserID As String



#End Region

    Public Property ID() As Integer
        Get
            Return Me.fID
        End Get
        Set(ByVal value As Integer)
            Me.fID = value
        End Set
    End Property
    Public Property UserID() As String
        Get
            Return Me.fUserID
        End Get
        Set(ByVal value As String)
            Me.fUserID = value
        End Set
    End Property
    Public Property OutlookEntryId() As String
        Get
            Return Me.fOutlookEntryId
        End Get
        Set(ByVal value As String)
            Me.fOutlookEntryId = value
        End Set
    End Property
    Public Property SyncOperation() As Operation
        Get
            Return Me.fSyncOperation
        End Get
        Set(ByVal value As Operation)
            Me.fSyncOperation = value
        End Set
    End Property
    Public Property AppointmentID() As Integer
        Get
            Return Me.fAppointmentID
        End Get
        Set(ByVal value As Integer)
            Me.fAppointmentID = value
        End Set
    End Property


    ''' <summary>
    ''' Every database method of this class uses this connection, so it must be set before Insert,
    ''' Update, Delete or LoadObjectWithData; LoadObjectFromRow leaves it untouched.
    ''' </summary>
    Private fObjDB As DataWrk.cData
    Public Property ObjDB() As DataWrk.cData
        Get
            Return fObjDB
        End Get
        Set(ByVal Value As DataWrk.cData)
            fObjDB = Value
        End Set
    End Property

    Public Property CalendarPath() As String
        Get
            Return Me.fCalendarPath
        End Get
        Set(ByVal value As String)
            Me.fCalendarPath = value
        End Set
    End Property

    ''' <summary>
    ''' Stored in the Operation column as its integer value. Insert is an alias with the same value
    ''' 1 as Created, so the two cannot be told apart once saved.
    ''' </summary>
    Public Enum Operation
        Deleted = 0
        Created = 1
        Insert = Created
    End Enum

#Region " Methods "
    Public Sub Insert()
        'Τα IDs θα πάρουν τιμή (όταν δοθεί) για την ενημέρωση του αντικειμένου 
        'μετά την αποθήκευσή του στη βάση και τη λήψη νέων IDs για τις νέες εγγραφές
        Dim mySQLString As String = "SELECT * FROM AppointmentSyncHelper WHERE ID=-1"
        Dim da As IDataAdapter = ObjDB.GetDataAdapter(mySQLString)
        da.TableMappings.Add("Table", "AppointmentSyncHelper")
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey
        Dim ds As New dsAppSyncHelper
        Dim row As dsAppSyncHelper.AppointmentSyncHelperRow
        row = ds.AppointmentSyncHelper.NewAppointmentSyncHelperRow
        With row
            ' -1 is only a placeholder; if the save does not write a generated key back into the
            ' row, ID ends as -1 after the last line.
            .ID = -1
            .Operation = Me.SyncOperation
            .OutlookEntryID = Me.OutlookEntryId
            .AppointmentID = Me.AppointmentID
            .CalendarPath = Me.CalendarPath
            ' In Visual Basic a Nothing string also compares equal to String.Empty, so an unset
            ' UserID is replaced too; the value is kept on the object as well as on the row.
            If Me.UserID = String.Empty Then
                Me.UserID = AppointmentSyncHelper.CurrentUserID
            End If
            .UserID = Me.UserID
        End With
        ds.AppointmentSyncHelper.Rows.Add(row)
        'Εκτέλεση Αποθήκευσης
        ObjDB.DBFace.UpdateDataset(ds, da)
        'Το ID ενημερώνεται με την τιμή που πάρθηκε κατά την αποθήκευση
        Me.ID = row.ID
    End Sub
    ''' <summary>
    ''' Joins the Windows account name, the user's account-domain SID and the owner's account-domain
    ''' SID with '@'. The result is stored in sUserID on the first call and returned unchanged after
    ''' that, although both SID lookups still run on every call.
    ''' </summary>
    Public Shared ReadOnly Property CurrentUserID() As String
        Get
            Dim domainsid As String = "", usersid As String = ""
            ' A failure here is swallowed and leaves the third part empty, giving e.g.
            ' "DOMAIN\name@S-1-5-21-1-2-3@"; the second part falls back the same way where there
            ' are no SIDs (Mono), giving "name@@".
            Try
                domainsid = WindowsIdentity.GetCurrent().Owner.AccountDomainSid.Value.ToString()
            Catch ex As Exception

            End Try
            Try
                usersid = WindowsIdentity.GetCurrent().User.AccountDomainSid.Value.ToString()
            Catch ex As Exception

            End Try

            If String.IsNullOrEmpty(sUserID) Then
                sUserID = WindowsIdentity.GetCurrent().Name & "@" & usersid & "@" & domainsid
            End If
            Return sUserID
        End Get
    End Property

    ''' <summary>
    ''' Rewrites every column except ID on the row with this object's ID. The row must exist,
    ''' because an empty result makes the index 0 lookup throw. Unlike Insert, an empty UserID is
    ''' saved as it is.
    ''' </summary>
    Public Sub Update()
        Dim mySQLString As String = "SELECT * FROM AppointmentSyncHelper WHERE ID=" & Me.ID.ToString

        Dim da As IDataAdapter = ObjDB.GetDataAdapter(mySQLString)
        da.TableMappings.Add("Table", "AppointmentSyncHelper")

        Dim ds As New dsAppSyncHelper
        da.Fill(ds)

        Dim row As dsAppSyncHelper.AppointmentSyncHelperRow
        row = ds.AppointmentSyncHelper(0)
        With row
            .Operation = Me.SyncOperation
            .OutlookEntryID = Me.OutlookEntryId
            .AppointmentID = Me.AppointmentID
            .UserID = Me.UserID
            .CalendarPath = Me.CalendarPath
        End With

        'Εκτέλεση Αποθήκευσης
        ObjDB.DBFace.UpdateDataset(ds, da)
    End Sub
    ''' <summary>
    ''' Only the row is removed. The object's fields stay as they were, so a later Insert adds the
    ''' row again under a new ID.
    ''' </summary>
    Public Sub Delete()
        Dim sSQL As String = "DELETE FROM AppointmentSyncHelper WHERE ID = " & Me.ID.ToString
        Try
            ObjDB.ExecuteSQL(sSQL)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns False and leaves every field unchanged when no row has that ID. The first result
    ''' table is merged into the typed table so that the row can be read through its typed columns.
    ''' </summary>
    Public Function LoadObjectWithData(ByVal iID As Integer) As Boolean
        Dim sSQL As String = "SELECT * FROM AppointmentSyncHelper WHERE ID=" & iID.ToString
        Dim ds As New dsAppSyncHelper
        Dim dt As Data.DataSet

        dt = ObjDB.GetDataSet(sSQL)
        ds.AppointmentSyncHelper.Merge(dt.Tables(0))
        If ds.AppointmentSyncHelper.Rows.Count > 0 Then
            Dim row As dsAppSyncHelper.AppointmentSyncHelperRow
            row = ds.AppointmentSyncHelper(0)
            With row
                LoadObjectFromRow(row)
            End With
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Copies all six columns but not the connection, so code that builds objects from rows must
    ''' set ObjDB itself, as both dictionary loads do.
    ''' </summary>
    Public Sub LoadObjectFromRow(ByVal row As dsAppSyncHelper.AppointmentSyncHelperRow)
        With row
            Me.ID = .ID
            Me.UserID = .UserID
            Me.SyncOperation = .Operation
            Me.OutlookEntryId = .OutlookEntryID
            Me.AppointmentID = .AppointmentID
            Me.CalendarPath = .CalendarPath
        End With
    End Sub


#End Region
End Class


Public Class AppointmentSyncHelperDictionary
    Inherits DictionaryBase


    Private ObjDB As DataWrk.cData

    ''' <summary>
    ''' Keys are Outlook entry IDs, so two loaded rows with the same entry ID make this throw
    ''' partway through a load, and the entries added before that remain.
    ''' </summary>
    Public Sub Add(ByVal sKey As String, ByVal obj As AppointmentSyncHelper)
        Dictionary.Add(sKey, obj)
    End Sub
    Default Public Property Item(ByVal sKey As String) As AppointmentSyncHelper
        Get
            Item = CType(Dictionary.Item(sKey), AppointmentSyncHelper)
        End Get
        Set(ByVal Value As AppointmentSyncHelper)
            Dictionary.Item(sKey) = Value
        End Set
    End Property

    Public Property oDB() As DataWrk.cData
        Get
            Return Me.ObjDB
        End Get
        Set(ByVal Value As DataWrk.cData)
            Me.ObjDB = Value
        End Set
    End Property

    Public ReadOnly Property Keys() As System.Collections.ICollection
        Get
            Return (Dictionary.Keys)
        End Get
    End Property
    Public ReadOnly Property Values() As System.Collections.ICollection
        Get
            Return (Dictionary.Values)
        End Get
    End Property
    Public Function Contains(ByVal key As String) As Boolean
        Return (Dictionary.Contains(key))
    End Function
    Public Sub Remove(ByVal key As String)
        Dictionary.Remove(key)
    End Sub


    ''' <summary>
    ''' Clears earlier entries first and must have oDB set. The operation goes into the SQL as its
    ''' integer, so Created gives Operation=1 and Deleted gives Operation=0.
    ''' </summary>
    Public Sub LoadObjectsInCollection(ByVal sUserID As String, ByVal eOperation As AppointmentSyncHelper.Operation, ByVal sCalendarPath As String)
        Me.Dictionary.Clear()
        Dim ds As New dsAppSyncHelper
        Dim dataFunctions As New DataWrk.DataFunctions
        Dim mySQLstring As String = String.Format("SELECT * FROM AppointmentSyncHelper WHERE Operation={0} AND UserID='{1}' AND CalendarPath='{2}'", CInt(eOperation).ToString, DataWrk.DataFunctions.GetStrForSQL(sUserID), DataWrk.DataFunctions.GetStrForSQL(sCalendarPath))
        Dim dtSet As Data.DataSet
        dtSet = ObjDB.GetDataSet(mySQLstring)
        ds.AppointmentSyncHelper.Merge(dtSet.Tables(0))
        Dim row As dsAppSyncHelper.AppointmentSyncHelperRow
        For Each row In ds.AppointmentSyncHelper
            Dim obj As New AppointmentSyncHelper
            With row
                obj.LoadObjectFromRow(row)
            End With
            obj.ObjDB = Me.oDB
            Me.Add(obj.OutlookEntryId, obj)
        Next
    End Sub

    ''' <summary>
    ''' Loads Created records whose AppointmentID no longer matches any ID in AsthenwnRandevou,
    ''' which are sync entries whose appointment row is gone.
    ''' </summary>
    Public Sub LoadDeletedAppointmentsInCollection(ByVal sUserID As String, ByVal sCalendarPath As String)
        Me.Dictionary.Clear()
        Dim ds As New dsAppSyncHelper
        Dim dataFunctions As New DataWrk.DataFunctions
        Dim mySQLstring As String = String.Format("SELECT * FROM AppointmentSyncHelper WHERE AppointmentID NOT IN (SELECT ID AS AppointmentID FROM AsthenwnRandevou) AND Operation={0} AND UserID='{1}' AND CalendarPath='{2}'", CInt(AppointmentSyncHelper.Operation.Created).ToString, DataWrk.DataFunctions.GetStrForSQL(sUserID), DataWrk.DataFunctions.GetStrForSQL(sCalendarPath))
        Dim dtSet As Data.DataSet
        dtSet = ObjDB.GetDataSet(mySQLstring)
        ds.AppointmentSyncHelper.Merge(dtSet.Tables(0))
        Dim row As dsAppSyncHelper.AppointmentSyncHelperRow
        For Each row In ds.AppointmentSyncHelper
            Dim obj As New AppointmentSyncHelper
            With row
                obj.LoadObjectFromRow(row)
            End With
            obj.ObjDB = Me.oDB
            Me.Add(obj.OutlookEntryId, obj)
        Next
    End Sub
End Class
