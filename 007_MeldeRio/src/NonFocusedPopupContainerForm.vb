''' <summary>
''' Drop-down of CategoriesPopupContainerEdit: it shows without taking the focus, so the typing
''' stays in the editor's text box while the category list is open.
''' </summary>
Public Class NonFocusedPopupContainerForm
    Inherits DevExpress.XtraEditors.Popup.PopupContainerForm

    Public Sub New(ByVal ownerEdit As DevExpress.XtraEditors.PopupContainerEdit)
        MyBase.New(ownerEdit)
    End Sub

    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            Return True
        End Get
    End Property

End Class
