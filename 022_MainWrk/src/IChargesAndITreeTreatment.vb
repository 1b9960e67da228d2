Imports System.Windows.Forms
Imports GenLib.basDirFile
Imports BinLib.clsXML
Imports BinLib.clsDBFox
Imports GenLib.basGen
Imports BinLib.basText

''' <summary>
''' Contract for billing plug-ins; DeleteCharge returns whether the charge was deleted.
''' </summary>
Public Interface IChargesAndITreeTreatment

    ' Loads the charges collection
    Sub LoadCharges()

    ' Load the treatments
    Sub LoadTreeTreatment()

    ' Delete a charge
    Function DeleteCharge() As Boolean

End Interface
