''' <summary>
''' Keeps cProvider objects in a CollectionBase list, loaded from Providers in LAST_NAME order
''' through the cData set with oDB. Two shared helpers work on a cData passed to them: one fills a
''' given dsProviders, and the other tells whether any provider has NOT_IN_APPOINTMENT set to false.
''' </summary>
Public Class cCollProviders
    Inherits CollectionBase

    Private ObjDB As DataWrk.cData
#Region " Methods "
    Public Sub Add(ByVal obj As cProvider)
        List.Add(obj)
    End Sub
    Default Public Property Item(ByVal iIndex As Integer) As cProvider
        Get
            Return CType(List(iIndex), cProvider)
        End Get
        Set(ByVal Value As cProvider)
            List(iIndex) = Value
        End Set
    End Property
    Public Property oDB() As DataWrk.cData
        Get
            Return ObjDB
        End Get
        Set(ByVal newValue As DataWrk.cData)
            ObjDB = newValue
        End Set
    End Property
    Public Sub LoadObjectsInCollection()
        List.Clear()
        Dim sSQL As String
        sSQL = "SELECT * FROM Providers ORDER BY LAST_NAME ASC"
        Dim oProvidersTempDS As New dsProviders
        ' The dataset is new and empty, so passing False for clearTable makes no difference to the
        ' rows returned.
        ObjDB.FillDataset(sSQL, oProvidersTempDS, oProvidersTempDS.PROVIDERS.TableName, False)


        For Each oRow As dsProviders.PROVIDERSRow In oProvidersTempDS.PROVIDERS
            Dim obj As New cProvider
            With oRow
                obj.LoadObjectFromRow(oRow)
            End With
            obj.objDB = Me.oDB
            Add(obj)
        Next
    End Sub

    ''' <summary>
    ''' Clears PROVIDERS, then maps the adapter's default "Table" name to ProvidersTableName so Fill
    ''' writes into that table. Unlike LoadObjectsInCollection, it applies no ordering.
    ''' </summary>
    Public Shared Sub FillProvidersDataset(ByRef ProvidersDataset As dsProviders, ByVal ProvidersTableName As String, ByRef oDB As DataWrk.cData)
        Dim oDA As System.Data.IDataAdapter
        Dim sSQL As String = "SELECT * FROM Providers"

        oDA = oDB.GetDataAdapter(sSQL)
        ProvidersDataset.PROVIDERS.Clear()
        oDA.TableMappings.Add("Table", ProvidersTableName)
        oDA.Fill(ProvidersDataset)
    End Sub
    ''' <summary>
    ''' Loads Providers in a data reader and checks if any of them can be used in Appointments
    ''' </summary>
    ''' <returns>True when there are Providers that are not marked "Not in appointments"</returns>
    Public Shared Function ProvidersExistInAppointments(ByVal ObjDB As DataWrk.cData) As Boolean
        Dim dr As System.Data.IDataReader
        Dim cmd As System.Data.IDbCommand
        ' DBFace.GetBool supplies the literal for false, so the SQL does not fix its own boolean
        ' form.
        Dim sSQL As String = "SELECT ID FROM PROVIDERS WHERE NOT_IN_APPOINTMENT = " & ObjDB.DBFace.GetBool(False)
        Try
            dr = ObjDB.GetDataReader(sSQL, cmd)
            ' One row is enough to return True, so only the first Read is made.
            If dr.Read Then
                ProvidersExistInAppointments = True
            Else
                ProvidersExistInAppointments = False
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on success and failure alike; each guard skips an object that was never
            ' assigned.
            If Not dr Is Nothing Then
                dr.Close()
                dr.Dispose()
            End If
            If Not cmd Is Nothing Then cmd.Dispose()
        End Try
    End Function

#End Region

End Class
