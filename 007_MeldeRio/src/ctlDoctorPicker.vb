Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' The doctor of a record, picked from PROVIDERS. The value is the provider's ID, kept in the
''' column named after the control with "_INTEGER1".
''' </summary>
Public Class ctlDoctorPicker
    Inherits ctlFieldBase

    Friend WithEvents LookUpEditProvider As New DevExpress.XtraEditors.LookUpEdit

    Public Sub New()
        MyBase.New()
        LookUpEditProvider.Dock = DockStyle.Fill
        LookUpEditProvider.Properties.DisplayMember = "NAME"
        LookUpEditProvider.Properties.ValueMember = "ID"
        LookUpEditProvider.Properties.NullText = ""
        Me.Controls.Add(LookUpEditProvider)
        Me.Size = New Size(200, 21)
    End Sub

    Private Sub ctlDoctorPicker_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The list is read once, when the control is shown; the designer creates it before the
            ' database is open.
            If Not Me.DesignMode AndAlso PubObjDB IsNot Nothing AndAlso LookUpEditProvider.Properties.DataSource Is Nothing Then
                LookUpEditProvider.Properties.DataSource = PubObjDB.GetDataSet("SELECT ID, NAME FROM PROVIDERS ORDER BY LISTPOSITION, NAME").Tables(0)
            End If
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        End Try
    End Sub

    ''' <summary>Selects the provider who is logged in.</summary>
    Public Sub SelectLoggedInProvider()
        If PubActiveProvider IsNot Nothing Then LookUpEditProvider.EditValue = CInt(PubActiveProvider.ID)
    End Sub

    Private Sub LookUpEditProvider_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LookUpEditProvider.EditValueChanged
        Me.Highlighted = Me.ShouldHighlightControl()
        Me.NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        Return MyBase.ShouldHighlightControl() Or Not (LookUpEditProvider.EditValue Is Nothing OrElse IsDBNull(LookUpEditProvider.EditValue))
    End Function

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        LookUpEditProvider.EditValue = If(record.IsDBNull(record.GetOrdinal(Me.Name & "_INTEGER1")), Nothing, record.Item(Me.Name & "_INTEGER1"))
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim params As List(Of IDbDataParameter) = MyBase.GetDataParameters()
        Dim value As Object = LookUpEditProvider.EditValue
        params.Add(New FbParameter("@" & Me.Name & "_INTEGER1", If(value Is Nothing OrElse IsDBNull(value), DBNull.Value, value)))
        Return params
    End Function

End Class
