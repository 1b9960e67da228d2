' Builds a popup container editor whose text part is the type-ahead mask box and whose popup form
' does not take focus. The shared constructor registers the custom repository before any instance
' is made. When the value is parsed, a selected match supplies its key; typed text with no match
' is added as a new row to the data table, and that row's ID becomes the value. Enter closes an
' open popup.
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Layout
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Popup
Imports DevExpress.XtraEditors.Mask

Public Class CategoriesPopupContainerEdit
    Inherits PopupContainerEdit
    Shared Sub New()
        RepositoryItemCategoryPopupContainerEdit.RegisterCustomPopupContainerEdit()
    End Sub

    Public Property DatasourceChangedCallback As dlg_DatasourceChangedCallback
    Private textBox As AutocompleteCategoryMaskBox
    Protected Overrides Sub ParseEditorValue()
        ' A new row is made only when text was typed and no existing category matches it.
        If textBox.SelectedValue.HasValue = False And String.IsNullOrEmpty(textBox.MaskBoxText) = False Then
            'Then add this into dataset
            Dim r As DataRow = CType(Properties.DataSource, DataTable).NewRow
            r(Properties.DisplayMember) = textBox.MaskBoxText
            ' New categories added from typed text always get TYPE 1.
            r("TYPE") = 1
            CType(Properties.DataSource, DataTable).Rows.Add(r)
            ' The value is whatever ID the row received when it was added to the table.
            Me.EditValue = r("ID")
        Else
            'get the selected item formnt the autocompletebox
            Me.EditValue = textBox.SelectedValue
        End If
        MyBase.ParseEditorValue()
    End Sub
    Public Sub New()
        MyBase.New()
    End Sub
    Protected Overloads Overrides Function CreatePopupForm() As PopupBaseForm
        Return New NonFocusedPopupContainerForm(Me)
    End Function

    Protected Overrides Sub OnEditorKeyDown(ByVal e As KeyEventArgs)
        ' Enter closes an open popup before the base editor handles the key.
        If e.KeyCode = Keys.Enter Then
            If IsPopupOpen Then
                ClosePopup()
            End If
        End If
        MyBase.OnEditorKeyDown(e)
    End Sub


    Protected Overrides Function CreateMaskBoxInstance() As TextBoxMaskBox
        ' The mask box takes its repository from Properties.Tag, so Tag must hold the repository
        ' item before the mask box is created.
        textBox = New AutocompleteCategoryMaskBox(Me, CType(Me.Properties.Tag, RepositoryItemCategoryPopupContainerEdit))
        Return textBox
    End Function

    Public Overrides ReadOnly Property EditorTypeName() As String
        Get
            Return "CustomPopupContainerEdit"
        End Get
    End Property
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
    Public Shadows ReadOnly Property Properties() As RepositoryItemCategoryPopupContainerEdit
        Get
            ' TryCast yields Nothing when the base properties are of another type.
            Return TryCast(MyBase.Properties, RepositoryItemCategoryPopupContainerEdit)
        End Get
    End Property
    Public Delegate Sub dlg_DatasourceChangedCallback(ByVal d As DataTable)
End Class
