Option Strict Off
Option Explicit On

Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' What the TableAdapters of the typed DataSets share: one Firebird data adapter on the select
''' that the adapter was made with, the connection the caller gives it (or one opened from
''' My.MySettings.Default.ConnectionString), and the insert, update and delete commands built
''' from that select for Update.
''' </summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")> _
Public MustInherit Class FbTableAdapter
    Inherits Global.System.ComponentModel.Component

    Private mstrSelectSQL As String
    Private mobjAdapter As FbDataAdapter
    Private mobjConnection As FbConnection

    Public Property ClearBeforeFill() As Boolean = True

    Protected Sub New(ByVal strSelectSQL As String)
        MyBase.New()
        mstrSelectSQL = strSelectSQL
    End Sub

    Public Property Connection() As FbConnection
        Get
            If mobjConnection Is Nothing Then
                mobjConnection = New FbConnection(My.MySettings.Default.ConnectionString)
            End If
            Return mobjConnection
        End Get
        Set(ByVal value As FbConnection)
            mobjConnection = value
            mobjAdapter = Nothing
        End Set
    End Property

    Protected ReadOnly Property Adapter() As FbDataAdapter
        Get
            If mobjAdapter Is Nothing Then
                mobjAdapter = New FbDataAdapter(mstrSelectSQL, Connection)
                Dim objBuilder As New FbCommandBuilder(mobjAdapter)
                If mstrSelectSQL.IndexOf(" JOIN ", StringComparison.OrdinalIgnoreCase) < 0 AndAlso mstrSelectSQL.IndexOf(" AS ", StringComparison.OrdinalIgnoreCase) < 0 Then
                    mobjAdapter.InsertCommand = objBuilder.GetInsertCommand()
                    mobjAdapter.UpdateCommand = objBuilder.GetUpdateCommand()
                    mobjAdapter.DeleteCommand = objBuilder.GetDeleteCommand()
                End If
            End If
            Return mobjAdapter
        End Get
    End Property

    Protected Function FillTable(ByVal dataTable As DataTable) As Integer
        If ClearBeforeFill Then dataTable.Clear()
        Return Adapter.Fill(dataTable)
    End Function

    Protected Function UpdateTable(ByVal dataTable As DataTable) As Integer
        Return Adapter.Update(dataTable)
    End Function

End Class
