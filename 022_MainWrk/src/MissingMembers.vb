Option Explicit On

Partial Public Class cToothCollection

    ''' <summary>
    ''' Fills the collection with the teeth in international (FDI) numbering, each at the position
    ''' equal to its number (11-48 permanent, 51-85 primary; the positions between hold unnamed
    ''' placeholders), and the arch order GetToothRange walks. The description is the number;
    ''' rm is kept for the texts the callers add around it.
    ''' </summary>
    Public Sub LoadInternationalCollection(ByVal rm As System.Resources.ResourceManager)
        List.Clear()
        PermamentTeethList.Clear()
        For intNumber As Integer = 0 To 85
            Dim objTooth As New cTooth
            Dim intQuadrant As Integer = intNumber \ 10
            Dim intPosition As Integer = intNumber Mod 10
            objTooth.ToothID = intNumber.ToString
            objTooth.ToothNumber = intNumber.ToString
            If (intQuadrant >= 1 AndAlso intQuadrant <= 4 AndAlso intPosition >= 1 AndAlso intPosition <= 8) OrElse _
               (intQuadrant >= 5 AndAlso intQuadrant <= 8 AndAlso intPosition >= 1 AndAlso intPosition <= 5) Then
                objTooth.ToothDescription = intNumber.ToString
                If intPosition <= 3 Then
                    objTooth.toothFace = modEnums.toothFace.single
                ElseIf intQuadrant <= 4 AndAlso intPosition <= 5 Then
                    objTooth.toothFace = modEnums.toothFace.premolar
                Else
                    objTooth.toothFace = modEnums.toothFace.molar
                End If
            Else
                objTooth.ToothDescription = ""
            End If
            Add(objTooth)
        Next
        LoadPermamentTeethList()
    End Sub

End Class

Partial Public Class cAstheniRandevou

    ''' <summary>
    ''' The provider the appointment is booked with; an unsaved provider (ID -1) until set.
    ''' </summary>
    Public Property oProvider() As cProvider = New cProvider

End Class

Partial Public Class cRecall

    ''' <summary>
    ''' The owners a recall can belong to, with the HOST values cCollRecalls.Hosts and
    ''' modEnums.Hosts store.
    ''' </summary>
    Public Enum Hosts
        Asthenis = modEnums.Hosts.Asthenis
        Oikogenia = modEnums.Hosts.Oikogenia
        Epixirisi = modEnums.Hosts.Epixirisi
    End Enum

End Class

Partial Public Class cInvoice

    ''' <summary>
    ''' The e-invoice document types and income classifications as members of cInvoice, with the
    ''' values of the e-invoicing library's enums of the same names.
    ''' </summary>
    Public Enum InvoiceTypeEnum
        Invoice = Global.Invoice.InvoiceTypeEnum.Invoice
        Receipt = Global.Invoice.InvoiceTypeEnum.Receipt
    End Enum

    Public Enum IncomeClassificationValueType
        category1_1 = Global.Invoice.IncomeClassificationValueType.category1_1
        category1_3 = Global.Invoice.IncomeClassificationValueType.category1_3
    End Enum

End Class

Partial Public Class cPerioDesigner

    ''' <summary>
    ''' Reads the measurements of the selected exam (none when no exam is selected) and marks the
    ''' perio chart as up to date.
    ''' </summary>
    Public Sub LoadData()
        Dim objMetriseis As New cPerioMetriseisCollection
        If SelectedPerioExam IsNot Nothing Then
            objMetriseis.oDB = SelectedPerioExam.objDB
            objMetriseis.LoadObjectsInCollection(SelectedPerioExam.ID.ToString)
        End If
        Metriseis = objMetriseis
        Modified = False
    End Sub

    ''' <summary>
    ''' The measurements LoadData read.
    ''' </summary>
    Public Property Metriseis() As cPerioMetriseisCollection

End Class

Partial Public Class cAsthenis

    ''' <summary>
    ''' A copy of the patient with the same field values (the photo and recalls are shared).
    ''' </summary>
    Public Function Clone() As cAsthenis
        Return CType(Me.MemberwiseClone(), cAsthenis)
    End Function

End Class
