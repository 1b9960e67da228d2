Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
''' <summary>
''' Writes shape data to files and reads it back with BinaryFormatter. Every reader sets a
''' cDrawingBinder as the formatter's Binder before deserializing, while the writers set none.
''' Readers open files with FileMode.Open, so a missing file throws, and writers use
''' FileMode.Create, which replaces an existing file. Streams are closed through Using or Finally
''' even when a call throws.
''' </summary>
Public Class cSerialize
    ''' <summary>
    ''' Reads MyFile.bin from the current working directory; DirectCast throws InvalidCastException
    ''' if the root object is not a Col.
    ''' </summary>
    Public Function DeserializeObject() As Col
        Dim Deserializer As New BinaryFormatter()
        Deserializer.Binder = New cDrawingBinder
        Dim AR As Col
        Dim Source As New FileStream("MyFile.bin", FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        Try
           AR = DirectCast(Deserializer.Deserialize(Source), Col)
        Finally
            Source.Close()
        End Try
        Return AR
    End Function


    ''' <summary>
    ''' Chosen over the Object overload when the argument is typed as Col; both write the same
    ''' stream.
    ''' </summary>
    Public Sub SerializeObject(ByVal filename As String, ByVal AR As Col)
        Dim Serializer As New BinaryFormatter
        Using Dest As New FileStream(filename, FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
            Serializer.Serialize(Dest, AR)
        End Using
    End Sub

    Public Sub SerializeRectCurv(ByVal filename As String, _
                                 ByVal oRectCurv As cRectanglesAndCurvesCollection)
        Try
            Dim Serializer As New BinaryFormatter
            Using Dest As New FileStream(filename, FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
                Serializer.Serialize(Dest, oRectCurv)
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' CType fails with InvalidCastException if the file holds some other root type, such as a
    ''' cRectanglesAndCurvesCollectionMID.
    ''' </summary>
    Public Function DeserializeRectCurv(ByVal Filename As String) As cRectanglesAndCurvesCollection
        Try
            Dim Deserializer As New BinaryFormatter()
            Deserializer.Binder = New cDrawingBinder
            Dim obj As Object
            Using Source As New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                obj = Deserializer.Deserialize(Source)
            End Using
            Return CType(obj, cRectanglesAndCurvesCollection)
        Catch ex As Exception
            Throw ex
        Finally

        End Try
    End Function

    Public Function DeserializeRectCurvMID(ByVal Filename As String) As cRectanglesAndCurvesCollectionMID
        Try
            Dim Deserializer As New BinaryFormatter()
            Deserializer.Binder = New cDrawingBinder
            Dim obj As Object
            Using Source As New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                obj = Deserializer.Deserialize(Source)
            End Using
            Return CType(obj, cRectanglesAndCurvesCollectionMID)
        Catch ex As Exception
            Throw ex
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Accepts any object graph; every object in it must be marked Serializable, or Serialize
    ''' throws SerializationException.
    ''' </summary>
    Public Sub SerializeObject(ByVal filename As String, ByVal obj As Object)
        Try
            Dim Serializer As New BinaryFormatter
            Using Dest As New FileStream(filename, FileMode.Create, FileAccess.Write, FileShare.ReadWrite)
                Serializer.Serialize(Dest, obj)
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the root object uncast, leaving the caller to check its type.
    ''' </summary>
    Public Function DeserializeObject(ByVal Filename As String) As Object
        Try
            Dim Deserializer As New BinaryFormatter()
            Deserializer.Binder = New cDrawingBinder
            Dim obj As Object
            Using Source As New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                obj = Deserializer.Deserialize(Source)
            End Using
            Return obj
        Catch ex As Exception
            Throw ex
        Finally

        End Try
    End Function

End Class
