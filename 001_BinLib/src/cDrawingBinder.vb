Imports System.Runtime.Serialization

''' <summary>
''' Binds the types of a drawing file (maps.col, the .map files, a point collection) for the
''' BinaryFormatter: only the BinLib drawing classes and the framework types they hold (ArrayList,
''' Point, Rectangle, and arrays of these). Any other type in the stream is refused with a
''' SerializationException before it is created.
''' </summary>
Public Class cDrawingBinder
    Inherits SerializationBinder

    Private Shared ReadOnly AdmittedTypes() As Type = {GetType(cCollOfRectCurvColl), GetType(cRectanglesAndCurvesCollection), _
        GetType(cRectanglesAndCurvesCollectionMID), GetType(cRectanglesCollection), GetType(cClosedCurvesCollection), _
        GetType(cCurvesCollection), GetType(cLinesCollection), GetType(cArcsCollection), GetType(cBlobsCollection), _
        GetType(cCurve), GetType(cLine), GetType(cArc), GetType(cBlob), GetType(Col), _
        GetType(ArrayList), GetType(System.Drawing.Point), GetType(System.Drawing.Rectangle)}

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        ' An array member is named by its element type with "[]" after it.
        Dim strElementName As String = If(typeName.EndsWith("[]"), typeName.Substring(0, typeName.Length - 2), typeName)
        For Each t As Type In AdmittedTypes
            If t.FullName = strElementName Then Return If(strElementName.Length = typeName.Length, t, t.MakeArrayType)
        Next
        Throw New SerializationException("A drawing file may not hold the type " & typeName & ".")
    End Function
End Class
