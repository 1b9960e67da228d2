Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Registrator
Imports DevExpress.XtraEditors.Repository

''' <summary>
''' Settings of the income/expense category editor (CategoriesPopupContainerEdit): the category
''' table it completes from and the matches found for the text typed so far. The editor finds these
''' settings through Tag, which points back at this item in every copy of it.
''' </summary>
Public Class RepositoryItemCategoryPopupContainerEdit
    Inherits RepositoryItemPopupContainerEdit

    Private Const CustomEditName As String = "CustomPopupContainerEdit"

    ''' <summary>
    ''' Raised when DataSource is set to another table.
    ''' </summary>
    Public Event DataSourceChanged(ByVal d As DataTable)

    Private m_DataSource As Object

    ''' <summary>
    ''' Matches for the typed text, keyed by category ID, in the order shown: names that start with
    ''' the text first, then names that contain it.
    ''' </summary>
    Public ResultsList As New System.Collections.Specialized.OrderedDictionary
    ''' <summary>
    ''' The match shown now, as a position in ResultsList.
    ''' </summary>
    Public ResultsIndexPosition As Integer

    Shared Sub New()
        RegisterCustomPopupContainerEdit()
    End Sub

    Public Sub New()
        MyBase.New()
        Me.Tag = Me
    End Sub

    ''' <summary>
    ''' Makes the editors created for this item CategoriesPopupContainerEdit; runs once.
    ''' </summary>
    Public Shared Sub RegisterCustomPopupContainerEdit()
        If EditorRegistrationInfo.Default.Editors.Contains(CustomEditName) Then Exit Sub
        EditorRegistrationInfo.Default.Editors.Add(New EditorClassInfo(CustomEditName, GetType(CategoriesPopupContainerEdit), _
            GetType(RepositoryItemCategoryPopupContainerEdit), GetType(DevExpress.XtraEditors.ViewInfo.PopupContainerEditViewInfo), _
            New DevExpress.XtraEditors.Drawing.ButtonEditPainter, True))
    End Sub

    Public Overrides ReadOnly Property EditorTypeName() As String
        Get
            Return CustomEditName
        End Get
    End Property

    Public Property DataSource() As Object
        Get
            Return m_DataSource
        End Get
        Set(ByVal value As Object)
            If value Is m_DataSource Then Exit Property
            m_DataSource = value
            If TypeOf value Is DataTable Then RaiseEvent DataSourceChanged(CType(value, DataTable))
        End Set
    End Property

    Public Property DisplayMember() As String
    Public Property ValueMember() As String

    ''' <summary>
    ''' A category ID shows as the DisplayMember of its row in DataSource.
    ''' </summary>
    Public Overrides Function GetDisplayText(ByVal format As DevExpress.Utils.FormatInfo, ByVal editValue As Object) As String
        If TypeOf m_DataSource Is DataTable AndAlso editValue IsNot Nothing AndAlso Not IsDBNull(editValue) Then
            For Each r As DataRow In CType(m_DataSource, DataTable).Rows
                If r.RowState <> DataRowState.Deleted AndAlso r(ValueMember).ToString() = editValue.ToString() Then Return r(DisplayMember).ToString()
            Next
        End If
        Return MyBase.GetDisplayText(format, editValue)
    End Function

    Public Overrides Sub Assign(ByVal item As RepositoryItem)
        MyBase.Assign(item)
        Dim source As RepositoryItemCategoryPopupContainerEdit = TryCast(item, RepositoryItemCategoryPopupContainerEdit)
        If source Is Nothing Then Exit Sub
        m_DataSource = source.DataSource
        DisplayMember = source.DisplayMember
        ValueMember = source.ValueMember
    End Sub

End Class
