''' <summary>
''' 3.3.3. Διαβήτης ως παράγοντας κινδύνου για περιοδοντικό νόσημα
''' </summary>
''' <remarks></remarks>
Public Class ctlPerioRiskDiavitis
    Private Sub Ctl_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                                    Handles DIAVITIS.DataChanged, _
                                    DIAVITIS.DataChanged
        ' Recomputes the highlight whenever the DIAVITIS answer changes, then notifies the parent.
        Me.Highlighted = Me.ShouldHighlightControl()
        NotifyParentForDataChanged(Me, e)
    End Sub

    Public Overrides Function ShouldHighlightControl() As Boolean
        ' The control is highlighted when the base rule holds or the Yes box is checked.
        Return MyBase.ShouldHighlightControl Or
                DIAVITIS.chYes.Checked
    End Function

#Region "Database Related Methods"

    Public Overrides Sub LoadData(ByVal record As System.Data.IDataReader)
        MyBase.LoadData(record)
        ' Loading and saving both use the "_BOOL2" suffix, so the stored answer round-trips only
        ' while the two suffixes stay equal.
        DIAVITIS.LoadData(record, "_BOOL2")
    End Sub

    Public Overrides Function GetDataParameters() As System.Collections.Generic.List(Of System.Data.IDbDataParameter)
        Dim retData As System.Collections.Generic.List(Of System.Data.IDbDataParameter) = MyBase.GetDataParameters
        retData.AddRange(DIAVITIS.GetDataStoreParameters("_BOOL2"))
        Return retData
    End Function

#End Region
End Class
