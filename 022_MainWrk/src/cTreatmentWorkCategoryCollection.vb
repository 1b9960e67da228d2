' Keeps treatment categories in a typed list, loaded from the TREATMENT_CATEGORIES table. The
' database object is supplied to the constructor and used later by LoadCollection, so it must be
' given before loading. After each load, index 0 holds a placeholder with ID 0 and the database
' rows follow in sort order.
Imports DataWrk

Public Class cTreatmentWorkCategoryCollection
    Inherits CollectionBase

    Private objDB As cData

    Public Sub Add(ByVal oTreatmentWorkCategory As cTreatmentWorkCategory)
        Me.List.Add(oTreatmentWorkCategory)
    End Sub


    Default Public Property Item(ByVal iIndex As Integer) As cTreatmentWorkCategory
        Get
            Return Me.List.Item(iIndex)
        End Get
        Set(ByVal value As cTreatmentWorkCategory)
            Me.List.Item(iIndex) = value
        End Set
    End Property


    Public Sub LoadCollection(ByVal rm As System.Resources.ResourceManager)
        Dim strQuery As String
        Dim clsWorkCategory As cTreatmentWorkCategory
        Dim rowWorkCategory As dsPatientTreatment.TREATMENT_CATEGORIESRow
        Dim odsWorkCategory As New dsPatientTreatment


        ' Clearing first lets LoadCollection be called again without duplicating entries.
        Me.List.Clear()

        ' The condition ID > 0 leaves out rows with ID 0 or below, so the placeholder added below
        ' is the only entry with ID 0.
        strQuery = "SELECT ID, DESCRIPTION, SORT_ORDER FROM TREATMENT_CATEGORIES WHERE ID > 0 ORDER BY SORT_ORDER ASC"

        objDB.FillDataset(strQuery, CType(odsWorkCategory, DataSet), odsWorkCategory.TREATMENT_CATEGORIES.TableName, True)

        ' The placeholder takes its text from the WITHOUT_SELECTION resource in the supplied
        ' ResourceManager, so it is shown in the current language.
        clsWorkCategory = New cTreatmentWorkCategory()
        clsWorkCategory.Description = rm.GetString("WITHOUT_SELECTION")
        clsWorkCategory.ID = 0
        Me.Add(clsWorkCategory)

        For Each rowWorkCategory In odsWorkCategory.TREATMENT_CATEGORIES
            clsWorkCategory = New cTreatmentWorkCategory()
            clsWorkCategory.Description = rowWorkCategory.DESCRIPTION
            clsWorkCategory.ID = rowWorkCategory.ID
            Me.Add(clsWorkCategory)
        Next
    End Sub

    Public Sub New(ByVal objDB As cData)
        Me.objDB = objDB
    End Sub

End Class
