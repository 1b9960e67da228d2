''' <summary>
''' Serializable byte array with an integer type tag; the path builders never draw blobs, and Bytes
''' hands out the stored array itself rather than a copy.
''' </summary>
<System.Serializable> Public Class cBlob
    Private mBytes() As Byte
    Private mBytesType As Integer
    Public Property Bytes() As Byte()
        Get
            Return mBytes
        End Get
        Set(ByVal value As Byte())
            mBytes = value
        End Set
    End Property


    Public Property BytesType() As Integer
        Get
            Return mBytesType
        End Get
        Set(ByVal value As Integer)
            mBytesType = value
        End Set
    End Property

End Class
