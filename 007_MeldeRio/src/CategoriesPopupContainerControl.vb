' Fills an editor's popup with the categories list control and relays that list's events to the
' owning editor. Moving the focused row sets the editor's value to the row's id. Updating a row
' gives the repository the list's refreshed categories table, raises myRowupdated with that table
' and hands it to the editor's callback. Accepting a value closes the popup.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base

Public Class CategoriesPopupContainerControl
    Inherits PopupContainerControl
    Private esodaEksodaCatList As ctlEsodaEksodaCategoriesList
    Public Sub New()
        AutoSize = True
        ' The popup may grow to fit the list but never shrinks.
        AutoSizeMode = Windows.Forms.AutoSizeMode.GrowOnly
        esodaEksodaCatList = New ctlEsodaEksodaCategoriesList()
        AddHandler esodaEksodaCatList.FocusedRowChanged, AddressOf fchanged
        AddHandler esodaEksodaCatList.RowUpdated, AddressOf rowupdated
        AddHandler esodaEksodaCatList.AcceptValue, AddressOf AcceptGridSelectdValue
        ' The size is taken before docking so the popup opens at the list's own size.
        Me.Size = esodaEksodaCatList.Size
        esodaEksodaCatList.Dock = DockStyle.Fill
        Controls.Add(esodaEksodaCatList)
    End Sub

    Private Sub fchanged(ByVal id As Integer)
        If OwnerEdit IsNot Nothing Then
            CType(OwnerEdit, BaseEdit).EditValue = id
        End If
    End Sub

    Private Sub rowupdated(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs)
        ' The autocomplete searches the repository's DataSource, so it is pointed at the updated
        ' table to see the changed row.
        CType(OwnerItem, RepositoryItemCategoryPopupContainerEdit).DataSource = esodaEksodaCatList.DsEsodaEksoda.ESODA_EKSODA_CATEGORIES
        RaiseEvent myRowupdated(sender, e, esodaEksodaCatList.DsEsodaEksoda.ESODA_EKSODA_CATEGORIES)
        If OwnerEdit IsNot Nothing Then
            CType(OwnerEdit, CategoriesPopupContainerEdit).DatasourceChangedCallback.Invoke(esodaEksodaCatList.DsEsodaEksoda.ESODA_EKSODA_CATEGORIES)
        End If
    End Sub
    Private Sub AcceptGridSelectdValue(ByVal sender As Object)
        If OwnerEdit IsNot Nothing Then
            CType(OwnerEdit, PopupBaseEdit).ClosePopup()
        End If
    End Sub
    Public Event myRowupdated(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.RowObjectEventArgs, d As DataTable)

End Class
