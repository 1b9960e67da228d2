''' <summary>
''' Περιγραφή του είδους του παραστατικού
''' </summary>
Public Class InvoiceType
    ''' <summary>
    ''' Η περιγραφή
    ''' </summary>
    Public Property Description As String
    ''' <summary>
    ''' Η τιμή
    ''' </summary>
    Public Property Value As Short
End Class

''' <summary>
''' Περιγραφή των διαθέσιμων ειδών παραστατικών 
''' </summary>
Public Class InvoiceTypesList
    Inherits List(Of InvoiceType)

    ''' <summary>
    ''' Captions are fetched only when the list is built.
    ''' </summary>
    Public Sub New()
        ' Added first with Value 0, so each item's index in the list equals its Value.
        Add(New InvoiceType With {
            .Description = rm.GetString("WITHOUT_SELECTION"),
            .Value = 0
        })
        Add(New InvoiceType With {
            .Description = rm.GetString("EINVOICE_APY"),
            .Value = 1
        })
        Add(New InvoiceType With {
            .Description = rm.GetString("EINVOICE_TPY"),
            .Value = 2
        })
    End Sub
End Class
