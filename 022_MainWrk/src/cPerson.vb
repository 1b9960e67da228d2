' Holds one person's record as plain fields behind properties: names, address, contact numbers,
' identity and tax numbers, reminder settings, account totals and a photo. Three setters (Genisi,
' ImerominiaKataxorisis and LastReminded) also fill a matching V-prefixed string that holds an
' SQL-style literal: the quoted value, or the bare word Null when the input is blank. Those values
' must therefore go through their setters for the V strings to stay in step. The photo moves
' through a BinaryFormatter blob kept in mPhoto: Photo fills it, PhotoBLOB reads it out, and
' PhotoFromBLOB refills it and pulls the encoded image back out. Recall data lives in a
' cCollRecalls that only the cData constructor creates.
Imports DataWrk
Imports GenLib
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Public Class cPerson
    Private mstrID As String = ""
    Private mstrOnoma As String = ""
    Private mstrEponimo As String = ""
    Private mstrPatronimo As String = ""
    Private mstrMitronimo As String = ""
    Private mstrEmfanisi As String = ""
    Private mstrDieftinsi As String = ""
    Private mstrNomosPerioxi As String = ""
    Private mstrPoli As String = ""
    Private mstrTK As String = ""
    ''' <summary>
    ''' A new person starts with Fylo.Andras until the property is assigned.
    ''' </summary>
    Private menumFylo As Fylo = Fylo.Andras
    Private mstrTaftotita As String = ""
    Private mstrGenisi As String = ""
    Private mstrEpagelma As String = ""
    Private mstrAFM As String = ""
    Private mstrEmail As String = ""
    Private mstrIstoselida As String = ""
    Private mstrPerTil1 As String = ""
    Private mstrPerTil2 As String = ""
    Private mstrPerTil3 As String = ""
    Private mstrPerTil4 As String = ""
    Private mstrTil1 As String = ""
    Private mstrTil2 As String = ""
    Private mstrTil3 As String = ""
    Private mstrTil4 As String = ""
    Private mstrSimioseis As String = ""
    Private mstrSistisas As String = ""
    Private mstrImerominiaKataxorisis As String = ""
    Private mstrLogariasmosTrapezas As String = ""
    Private mstrTrapeza As String = ""
    Private mstrVGenisi As String = ""
    Private mstrVImerominiaKataxorisis As String = ""
    Private mstrAsfalistikoTameioID As String = ""
    Private mblnRemind As Boolean
    ''' <summary>
    ''' Unlike most string fields here, mstrRemindDays and mstrVLastReminded have no initializer, so
    ''' they stay Nothing rather than empty. VLastReminded returns Nothing until LastReminded is
    ''' set.
    ''' </summary>
    Private mstrRemindDays As String
    Private mblnReminded As Boolean
    Private mstrLastReminded As String = ""
    Private mstrVLastReminded As String
    ''' <summary>
    ''' These Double totals are separate from the Decimal? ChargesTotal and PaymentsTotal fields.
    ''' GetAccountBalance reads only the Decimal pair.
    ''' </summary>
    Private mintTotalCharges As Double
    Private mintTotalPayments As Double

    Private objDB As cData
    Private moCollRecalls As cCollRecalls
    ''' <summary>
    ''' -1 is the value held before any TheraponIatros is assigned.
    ''' </summary>
    Private mintTheraponIatros As Integer = -1

    Private mstrAMKA As String = ""
    Private mintBranch As Integer
    ''' <summary>
    ''' bPhoto and mPhoto hold the serialized photo shared by Photo, PhotoBLOB and PhotoFromBLOB.
    ''' mPhoto starts empty, so PhotoBLOB returns a zero-length array until a photo is set or
    ''' loaded.
    ''' </summary>
    Private bPhoto As New BinaryFormatter
    Private mPhoto As New MemoryStream
    Private imgPhoto As Image
    ''' <summary>
    ''' Both nullable totals are Nothing until assigned.
    ''' </summary>
    Private mChargesTotal As Decimal?
    Private mPaymentsTotal As Decimal?

    Public Property ID As String
        Get
            Return (mstrID)
        End Get
        Set(ByVal Value As String)
            mstrID = Value
        End Set
    End Property
    Public Property Onoma As String
        Get
            Return (mstrOnoma)
        End Get
        Set(ByVal Value As String)
            mstrOnoma = Value
        End Set
    End Property
    Public Property Eponimo As String
        Get
            Return (mstrEponimo)
        End Get
        Set(ByVal Value As String)
            mstrEponimo = Value
        End Set
    End Property
    Public Property Patronimo As String
        Get
            Return (mstrPatronimo)
        End Get
        Set(ByVal Value As String)
            mstrPatronimo = Value
        End Set
    End Property
    Public Property Mitronimo As String
        Get
            Return (mstrMitronimo)
        End Get
        Set(ByVal Value As String)
            mstrMitronimo = Value
        End Set
    End Property
    Public Property Emfanisi As String
        Get
            Return (mstrEmfanisi)
        End Get
        Set(ByVal Value As String)
            mstrEmfanisi = Value
        End Set
    End Property
    Public Property Dieftinsi As String
        Get
            Return (mstrDieftinsi)
        End Get
        Set(ByVal Value As String)
            mstrDieftinsi = Value
        End Set
    End Property
    Public Property NomosPerioxi As String
        Get
            Return (mstrNomosPerioxi)
        End Get
        Set(ByVal Value As String)
            mstrNomosPerioxi = Value
        End Set
    End Property
    Public Property Poli As String
        Get
            Return (mstrPoli)
        End Get
        Set(ByVal Value As String)
            mstrPoli = Value
        End Set
    End Property
    Public Property TK As String
        Get
            Return (mstrTK)
        End Get
        Set(ByVal Value As String)
            mstrTK = Value
        End Set
    End Property
    Public Property Fylo As Fylo
        Get
            Return (menumFylo)
        End Get
        Set(ByVal Value As Fylo)
            menumFylo = Value
        End Set
    End Property
    Public Property Taftotita As String
        Get
            Return (mstrTaftotita)
        End Get
        Set(ByVal Value As String)
            mstrTaftotita = Value
        End Set
    End Property

    Public Property Genisi As String
        Get
            ' Reading rewrites the stored field itself into the current culture's short date form,
            ' and a string CDate cannot parse throws here. The reformatting is not carried over to
            ' VGenisi, which keeps the text as it was set.
            If mstrGenisi <> "" Then _
            mstrGenisi = CDate(mstrGenisi).ToShortDateString
            Return (mstrGenisi)
        End Get
        Set(ByVal Value As String)
            mstrGenisi = Value
            ' Whitespace-only input counts as blank and yields the unquoted word Null. Otherwise
            ' the value is wrapped in single quotes with any embedded quote doubled, so 01/02/1980
            ' becomes '01/02/1980'.
            If mstrGenisi.Trim = "" Then
                VGenisi = "Null"
            Else
                VGenisi = "'" & mstrGenisi.Replace("'", "''") & "'"
            End If
        End Set
    End Property
    Public Property Epagelma As String
        Get
            Return (mstrEpagelma)
        End Get
        Set(ByVal Value As String)
            mstrEpagelma = Value
        End Set
    End Property
    Public Property AFM As String
        Get
            Return (mstrAFM)
        End Get
        Set(ByVal Value As String)
            mstrAFM = Value
        End Set
    End Property
    Public Property EMail As String
        Get
            Return (mstrEmail)
        End Get
        Set(ByVal Value As String)
            mstrEmail = Value
        End Set
    End Property
    Public Property Istoselida As String
        Get
            Return (mstrIstoselida)
        End Get
        Set(ByVal Value As String)
            mstrIstoselida = Value
        End Set
    End Property
    Public Property PerTil1 As String
        Get
            Return (mstrPerTil1)
        End Get
        Set(ByVal Value As String)
            mstrPerTil1 = Value
        End Set
    End Property
    Public Property PerTil2 As String
        Get
            Return (mstrPerTil2)
        End Get
        Set(ByVal Value As String)
            mstrPerTil2 = Value
        End Set
    End Property
    Public Property PerTil3 As String
        Get
            Return (mstrPerTil3)
        End Get
        Set(ByVal Value As String)
            mstrPerTil3 = Value
        End Set
    End Property
    Public Property PerTil4 As String
        Get
            Return (mstrPerTil4)
        End Get
        Set(ByVal Value As String)
            mstrPerTil4 = Value
        End Set
    End Property
    Public Property Til1 As String
        Get
            Return (mstrTil1)
        End Get
        Set(ByVal Value As String)
            mstrTil1 = Value
        End Set
    End Property
    Public Property Til2 As String
        Get
            Return (mstrTil2)
        End Get
        Set(ByVal Value As String)
            mstrTil2 = Value
        End Set
    End Property
    Public Property Til3 As String
        Get
            Return (mstrTil3)
        End Get
        Set(ByVal Value As String)
            mstrTil3 = Value
        End Set
    End Property
    Public Property Til4 As String
        Get
            Return (mstrTil4)
        End Get
        Set(ByVal Value As String)
            mstrTil4 = Value
        End Set
    End Property
    Public Property Simioseis As String
        Get
            Return (mstrSimioseis)
        End Get
        Set(ByVal Value As String)
            mstrSimioseis = Value
        End Set
    End Property
    Public Property Sistisas As String
        Get
            Return (mstrSistisas)
        End Get
        Set(ByVal Value As String)
            mstrSistisas = Value
        End Set
    End Property
    Public Property ImerominiaKataxorisis As String
        Get
            Return (mstrImerominiaKataxorisis)
        End Get
        Set(ByVal Value As String)
            mstrImerominiaKataxorisis = Value
            ' Uses the same blank rule as Genisi, but the value is wrapped in quotes without
            ' doubling embedded single quotes.
            If mstrImerominiaKataxorisis.Trim = "" Then
                VImerominiaKataxorisis = "Null"
            Else
                VImerominiaKataxorisis = "'" & mstrImerominiaKataxorisis & "'"
            End If
        End Set
    End Property
    Public Property LogariasmosTrapezas As String
        Get
            Return (mstrLogariasmosTrapezas)
        End Get
        Set(ByVal Value As String)
            mstrLogariasmosTrapezas = Value
        End Set
    End Property
    Public Property Trapeza As String
        Get
            Return (mstrTrapeza)
        End Get
        Set(ByVal Value As String)
            mstrTrapeza = Value
        End Set
    End Property

    ''' <summary>
    ''' The Genisi setter normally fills this. Assigning it directly sets only this string and
    ''' leaves Genisi unchanged.
    ''' </summary>
    Public Property VGenisi As String
        Get
            Return (mstrVGenisi)
        End Get
        Set(ByVal Value As String)
            mstrVGenisi = Value
        End Set
    End Property
    Public Property VImerominiaKataxorisis As String
        Get
            Return (mstrVImerominiaKataxorisis)
        End Get
        Set(ByVal Value As String)
            mstrVImerominiaKataxorisis = Value
        End Set
    End Property
    Public Property VLastReminded As String
        Get
            Return (mstrVLastReminded)
        End Get
        Set(ByVal Value As String)
            mstrVLastReminded = Value
        End Set
    End Property
    Public Property AsfalistikoTameioID As String
        Get
            Return (mstrAsfalistikoTameioID)
        End Get
        Set(ByVal Value As String)
            mstrAsfalistikoTameioID = Value
        End Set
    End Property

    Public Property CollRecalls() As cCollRecalls
        Get
            ' Assigning to the property name is the return value.
            CollRecalls = moCollRecalls
        End Get
        Set(ByVal Value As cCollRecalls)
            moCollRecalls = Value
        End Set
    End Property

    ' Το αν θυμίζει το ραντεβού, δηλαδή θέλει να στέλνεται το sms
    Public Property Remind() As Boolean
        Get
            Remind = mblnRemind
        End Get
        Set(ByVal Value As Boolean)
            mblnRemind = Value
        End Set
    End Property

    'αν θέλει να προηγηθούν ημέρες πριν
    Public Property RemindDays() As String
        Get
            RemindDays = mstrRemindDays
        End Get
        Set(ByVal Value As String)
            mstrRemindDays = Value
        End Set
    End Property

    'Αν στάλθηκε το reminder για το ραντεβού
    Public Property Reminded() As Boolean
        Get
            Reminded = mblnReminded
        End Get
        Set(ByVal Value As Boolean)
            mblnReminded = Value
        End Set
    End Property

    Public Property TheraponIatros() As Integer
        Get
            TheraponIatros = mintTheraponIatros
        End Get
        Set(ByVal Value As Integer)
            mintTheraponIatros = Value
        End Set
    End Property
    Public Property AMKA As String
        Get
            Return (mstrAMKA)
        End Get
        Set(ByVal Value As String)
            mstrAMKA = Value
        End Set
    End Property
    Public Property Branch As Integer
        Get
            Return (mintBranch)
        End Get
        Set(ByVal Value As Integer)
            mintBranch = Value
        End Set
    End Property
    Public Property TotalCharges() As Double
        Get
            TotalCharges = mintTotalCharges
        End Get
        Set(ByVal Value As Double)
            mintTotalCharges = Value
        End Set
    End Property
    Public Property TotalPayments() As Double
        Get
            TotalPayments = mintTotalPayments
        End Get
        Set(ByVal Value As Double)
            mintTotalPayments = Value
        End Set
    End Property
    Public Property Photo() As Image
        Get
            Return imgPhoto
        End Get
        Set(value As Image)
            imgPhoto = value
            ' Setting Nothing clears imgPhoto but leaves mPhoto as it was, so PhotoBLOB still
            ' returns the last serialized photo.
            If Not value Is Nothing Then
                Dim jpegStream As New MemoryStream
                ' Saving to JPEG and reloading means the serialized Bitmap carries JPEG-encoded
                ' data whatever format the source image had.
                value.Save(jpegStream, System.Drawing.Imaging.ImageFormat.Jpeg)
                Dim jpegBitmap As New Bitmap(jpegStream)
                ' A fresh stream ensures that no trailing bytes from a longer earlier photo remain
                ' in the blob.
                mPhoto = New MemoryStream
                bPhoto.Serialize(mPhoto, jpegBitmap)
                ' The bitmap is disposed before its source stream because a Bitmap built from a
                ' stream needs that stream open for its whole lifetime.
                jpegBitmap.Dispose()
                jpegStream.Dispose()
            End If
        End Set
    End Property

    Public ReadOnly Property PhotoBLOB() As Byte()
        Get
            Dim bin() As Byte
            ' ToArray copies the stream's entire contents whatever its current Position.
            bin = mPhoto.ToArray
            Return bin
        End Get
    End Property

    Public Function PhotoFromBLOB(ByVal Bin() As Byte) As Image
        Dim i As Integer

        ' Each byte overwrites mPhoto from offset 0 onward, and the stream is then cut to the
        ' new blob's length.
        For i = 0 To UBound(Bin)
            mPhoto.Seek(i, SeekOrigin.Begin)
            mPhoto.WriteByte(Bin(i))
        Next
        ' Trimming matters when the old blob was longer: if mPhoto held 500 bytes and Bin has 300,
        ' bytes 300 to 499 are cut off. An empty Bin skips the loop and leaves length 0, and
        ' GetPhotoDataStream then throws.
        mPhoto.SetLength(Bin.Length)

        mPhoto.Position = 0 ' VIMP else it fucks up
        ' The returned image is decoded straight from Bin, while mPhoto only supplies PhotoBLOB
        ' afterwards. The stream passed to Image.FromStream is not disposed here, which the
        ' decoded image may need.
        Return Image.FromStream(GetPhotoDataStream(Bin))
    End Function

    Private Shared Function GetPhotoDataStream(ByVal Bin() As Byte) As MemoryStream
        ' The blob holds a serialized Bitmap whose only member is its encoded image bytes,
        ' written as a byte array record just before the end-of-message marker.
        Dim last As Integer = Bin.Length - 1
        ' At least 11 bytes are required, and the final byte must be &HB; otherwise the search is
        ' skipped and the method throws.
        If last >= 10 AndAlso Bin(last) = &HB Then
            For p As Integer = 0 To last - 10
                ' Scans forward for the first p where byte p is &HF, byte p+9 is 2, and the Int32
                ' read at p+5 equals the number of bytes from p+10 up to, but not including, the
                ' final byte. For a 120-byte blob (last = 119) matching at p = 40, the Int32 at
                ' offset 45 must be 69.
                If Bin(p) = &HF AndAlso Bin(p + 9) = 2 AndAlso BitConverter.ToInt32(Bin, p + 5) = last - (p + 10) Then
                    ' Continuing that example, the stream wraps bytes 50 to 118 of the same array,
                    ' excluding the final marker byte.
                    Return New MemoryStream(Bin, p + 10, last - (p + 10))
                End If
            Next
        End If
        ' When nothing matches, PhotoFromBLOB passes this exception on after mPhoto has already
        ' been rewritten with the new bytes.
        Throw New System.Runtime.Serialization.SerializationException("Invalid photo data.")
    End Function
    Public Property LastReminded() As String
        Get
            LastReminded = mstrLastReminded
        End Get
        Set(ByVal Value As String)
            mstrLastReminded = Value
            If mstrLastReminded.Trim = "" Then
                VLastReminded = "Null"
            Else
                ' A non-blank value is parsed with CDate, which throws on text that is not a date.
                ' The parsed date is then passed to getMySQLDate and the result wrapped in single
                ' quotes.
                VLastReminded = "'" & getMySQLDate(CDate(mstrLastReminded)) & "'"
            End If
        End Set
    End Property

    Public Property ChargesTotal As Decimal?
        Get
            Return mChargesTotal
        End Get
        Set(value As Decimal?)
            mChargesTotal = value
        End Set
    End Property

    Public Property PaymentsTotal As Decimal?
        Get
            Return mPaymentsTotal
        End Get
        Set(value As Decimal?)
            mPaymentsTotal = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the balance of the current patient account.
    ''' Takes the total charges and total payments from the current person and returns the difference, which is either positive or negative.
    ''' </summary>
    ''' <returns>Positive if patient has to pay, else negative.</returns>
    Public Function GetAccountBalance() As Decimal
        ' Charges of 150 and payments of 200 give -50, meaning the patient is in credit. Only
        ' ChargesTotal and PaymentsTotal take part, never the Double TotalCharges and
        ' TotalPayments.
        Return mChargesTotal - mPaymentsTotal
    End Function

    ''' <summary>
    ''' Returns the current person's main phone number (as appropriate for SMS sending).
    ''' </summary>
    Public Function GetMainPhoneNumber() As String
        ' Tries Til3 first, then Til1, then Til2, and Til4 and the PerTil fields are never
        ' considered. For example, with Til3 empty and Til1 set, Til1 is returned; with all three
        ' empty the result is an empty string.
        If Not String.IsNullOrEmpty(Me.Til3) Then
            Return Me.Til3
        ElseIf Not String.IsNullOrEmpty(Me.Til1) Then
            Return Me.Til1
        ElseIf Not String.IsNullOrEmpty(Me.Til2) Then
            Return Me.Til2
        Else
            Return String.Empty
        End If
    End Function

    Public Function GetFullName() As String
        ' Surname comes first. Trim drops the joining space when one part is empty, so an empty
        ' Eponimo with Onoma X gives X, and both empty give an empty string.
        Return (Eponimo & " " & Onoma).Trim()

    End Function
    Public Sub New(ByVal oobjdb As cData)
        ' Only this constructor creates CollRecalls, handing the cData on to it. The cData is not
        ' kept in objDB.
        moCollRecalls = New cCollRecalls(oobjdb)
    End Sub

    ''' <summary>
    ''' CollRecalls stays Nothing here until it is assigned through the property.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
