Option Explicit On

Imports DataWrk

''' <summary>
''' Base of a supplier's or a lab's material or work (PromitheftiYlika, OdontotexnitiErgasies):
''' the row's ID, the supplier it belongs to, its description and price. Values are kept as the
''' text the SQL is built from. A list of them (the order dialog's combo) shows the description.
''' </summary>
Public Class InheritedYliko
    Public Property objDB() As cData
    Public Property ID() As String
    Public Property IDPromithefti() As String
    Public Property Description() As String
    Public Property Price() As String

    Public Overrides Function ToString() As String
        Return Description
    End Function
End Class

''' <summary>
''' Base of an order and its receipt from a supplier or a lab: the dates ordered and received,
''' the material, quantity, price, total and whether it has been received. A date not set is
''' empty (stored as Null): a new order has no date of receipt, a receipt entered alone no date of order.
''' </summary>
Public Class InheritedParageliaParalavi
    Public Property objDB() As cData
    Public Property ID() As String
    Public Property IDPromithefti() As String
    Public Property ImerominiaParagelias() As String = ""
    Public Property ImerominiaParalavis() As String = ""
    Public Property IDYlikou() As String
    Public Property Posotita() As String
    Public Property Price() As String
    Public Property Synolo() As String
    Public Property Simioseis() As String
    Public Property EgineParalavi() As Boolean
End Class

''' <summary>
''' Base of a charge owed to a supplier or a lab (PromitheftiXrewseis, OdontotexnitiXrewseis): the
''' receipt it comes from, the date, the amount and notes; HostID is the supplier or lab.
''' </summary>
Public Class InheritedXrewseis
    Public Property objDB() As cData
    Public Property ID() As String
    Public Property ParalaviID() As String
    Public Property ImerominiaKataxwrisis() As String
    Public Property Poso() As String
    Public Property Notes() As String
    Public Property HostID() As String
End Class

''' <summary>
''' Base of a payment to a supplier or a lab (PromitheftiPlirwmes, OdontotexnitiPlirwmes): the
''' date, the amount and notes; HostID is the supplier or lab.
''' </summary>
Public Class InheritedPlirwmes
    Public Property objDB() As cData
    Public Property ID() As String
    Public Property ImerominiaKataxwrisis() As String
    Public Property Poso() As String
    Public Property Notes() As String
    Public Property HostID() As String
End Class
