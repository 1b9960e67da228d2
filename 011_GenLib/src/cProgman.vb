' Reads and writes registration and license fields kept encrypted in an XML settings file, each
' under a one-letter section, key and name. OpenProgmanPak must run first: it opens the file and
' derives Hash and HH, which every getter and writer passes to cCryptography. LoadProgmanData then
' fills the public fields from the getters. CLicense, LockLicense and UnlockLicense write
' encrypted values back, while chRegMB and chRegWM compare supplied machine values with the loaded
' ones and return 10 on a match. Option Strict Off lets decrypted strings be passed straight to
' Date.FromOADate.
Option Strict Off

''' <summary>
''' The public fields hold values loaded by LoadProgmanData and keep their defaults until that call;
''' several methods below read these fields rather than the file.
''' </summary>
Public Class cProgman

    Public Enarksi As Date
    Public Liksi As Date
    Public isRegistered_ As Boolean
    Public PCID As String
    Public isLocked_ As Boolean
    Public IDType As String
    Public DBID As String
    Public Hash As String
    Public DateDiff As String
    Public key52_1 As String
    Public key52_2 As String
    Public WDiskSize As String
    Public WProperty As String
    Public WPropertyData As String
    Public Owner As String
    Public ProductID As String
    Public objXML As cINI_XML
    Private Crypt As New cCryptography
    ''' <summary>
    ''' Hashed form of Hash, set together with it in OpenProgmanPak and ReloadData and used as the
    ''' second key argument to every encrypt and decrypt call.
    ''' </summary>
    Public HH As String

    Dim reg As New cReg

    ' Άνοιγμα Αρχείου
    Public Sub OpenProgmanPak(ByVal Path As String)

        ' The "g" value is read without decryption, and both it and HH are needed before any other
        ' field can be decrypted.
        objXML = New cINI_XML(Path)
        Hash = objXML.GetSetting("g", "g", "g", "")
        HH = Crypt.HashText(Hash)

    End Sub

    ' Επαναφόρτωση Στοιχείων
    Public Sub ReloadData()
        ' Re-reads the file so that outside changes are seen, then recomputes both keys, since the
        ' "g" value may have changed too.
        objXML.Refresh()
        Hash = objXML.GetSetting("g", "g", "g", "")
        HH = Crypt.HashText(Hash)
        LoadProgmanData()
    End Sub

    ' Φόρτωση Στοιχείων
    Public Sub LoadProgmanData()
        ' Registered state is settled first because it changes how the start and end dates are
        ' chosen.
        isRegistered_ = isRegistered()
        If Not isRegistered_ Then
            ' Μη εγγεγραμμένο
            Enarksi = getEnarksi()
            Liksi = getLiksi()
        Else
            ' Εγγεγραμμένο
            If getEnarksi = #12:00:00 AM# Then
                Enarksi = getLiksi()
                Liksi = Enarksi.AddYears(1)
            Else
                Enarksi = getEnarksi()
                Liksi = getLiksi()
            End If
        End If

        PCID = getPCID()
        isLocked_ = isLocked()
        IDType = getIDType()
        DBID = getDBID()
        ' getHash returns the field already set from the file, so Hash is unchanged here.
        Hash = getHash()
        DateDiff = getDateDiff()
        key52_1 = get52_1()
        key52_2 = get52_2()
        WDiskSize = getDiskSize()
        WProperty = getProperty()
        WPropertyData = getPropertyData()
        Owner = getOwner()
        ProductID = getProductID()

    End Sub

    ' Έναρξη
    Public Function getEnarksi() As Date

        ' Dates are stored as OLE Automation day numbers in text form; a value that does not
        ' decrypt to a number yields the default Date.
        Dim tmp As String = Crypt.DecryptString(objXML.GetSetting("a", "a", "a", ""), HH, Hash)

        If Not IsNumeric(tmp) Then
            Return #12:00:00 AM#
        End If

        Return Date.FromOADate(tmp)

    End Function

    ' Λήξη
    Public Function getLiksi() As Date

        ' The decrypted day number is converted without the numeric check that getEnarksi makes.
        Return Date.FromOADate(Crypt.DecryptString(objXML.GetSetting("b", "b", "b", ""), HH, Hash))

    End Function

    ' Εγγεγραμμένο
    Public Function isRegistered() As Boolean

        ' The PCID value decrypting to "-1" is the only condition that marks the copy as
        ' registered.
        If getPCID() = "-1" Then
            Return True
        Else
            Return False
        End If

    End Function

    ' PCID
    Public Function getPCID() As String

        Return Crypt.DecryptString(objXML.GetSetting("c", "c", "c", ""), HH, Hash)

    End Function

    ' Locked
    Public Function isLocked() As Boolean

        ' Locked only when the decrypted text equals Boolean.TrueString; any other value,
        ' including an empty one, counts as unlocked.
        If Crypt.DecryptString(objXML.GetSetting("d", "d", "d", ""), HH, Hash) = Boolean.TrueString Then
            Return True
        Else
            Return False
        End If

    End Function

    ' IDType
    Public Function getIDType() As String

        Return Crypt.DecryptString(objXML.GetSetting("e", "e", "e", ""), HH, Hash)

    End Function

    ' Database ID
    Public Function getDBID() As String

        Return Crypt.DecryptString(objXML.GetSetting("f", "f", "f", ""), HH, Hash)

    End Function

    ' Hash
    Public Function getHash() As String

        Return Hash

    End Function

    ' DateDiff
    Public Function getDateDiff() As String

        Return Crypt.DecryptString(objXML.GetSetting("h", "h", "h", ""), HH, Hash)

    End Function

    ' 52 PCID
    Public Function get52_1() As String

        Return Crypt.DecryptString(objXML.GetSetting("i", "i", "i", ""), HH, Hash)

    End Function

    ' 52 Win Product
    Public Function get52_2() As String

        Return Crypt.DecryptString(objXML.GetSetting("j", "j", "j", ""), HH, Hash)

    End Function

    ' Win Disk Size
    Public Function getDiskSize() As String

        Return Crypt.DecryptString(objXML.GetSetting("l", "l", "l", ""), HH, Hash)

    End Function

    Public Function getProperty() As String

        Return Crypt.DecryptString(objXML.GetSetting("m", "m", "m", ""), HH, Hash)

    End Function

    Public Function getPropertyData() As String

        Return Crypt.DecryptString(objXML.GetSetting("n", "n", "n", ""), HH, Hash)

    End Function

    Public Function getOwner() As String

        Return Crypt.DecryptString(objXML.GetSetting("o", "o", "o", ""), HH, Hash)

    End Function
    Public Function getProductID() As String

        Return Crypt.DecryptString(objXML.GetSetting("p", "p", "p", ""), HH, Hash)

    End Function
    Public Function getToken() As String

        Return Crypt.DecryptString(objXML.GetSetting("t", "t", "t", ""), HH, Hash)

    End Function

    ''' <summary>
    ''' Returns 10 only when both arguments equal key52_1 and key52_2 from LoadProgmanData;
    ''' otherwise a random value from 11 to 999, since Random.Next excludes its upper bound, so
    ''' callers must test for exactly 10.
    ''' </summary>
    Public Function chRegMB(ByVal b52_1 As String, ByVal b52_2 As String) As Integer

        ' 10 = OK
        ' > 11 = FALSE

        If b52_1 = key52_1 And b52_2 = key52_2 Then
            Return 10
        Else
            Dim ran As New Random()
            Return ran.Next(11, 1000)
        End If

    End Function

    Public Function chRegWM(ByVal sDiskSize As String, ByVal WPropData As String) As Integer

        ' 10 = OK
        ' > 11 = FALSE

        Dim reg As New cReg()
        Dim A1 As Long
        ' Tolerance on both sides of the stored disk size; both ends of the range test below are
        ' inclusive.
        Dim dStep As Integer = 10485769
        Dim A2 As Long
        Dim bDiskS As Boolean
        Dim bProp As Boolean

        ' CLng raises an error when either size is not numeric, so LoadProgmanData must have
        ' filled WDiskSize.
        A1 = CLng(WDiskSize)
        A2 = CLng(sDiskSize)

        ' Example: stored 1000000000 and supplied 1005000000 differ by 5000000, within dStep, so
        ' bDiskS becomes True.
        If A2 >= A1 - dStep And A2 <= A1 + dStep Then
            bDiskS = True
        End If

        ' Case-insensitive substring test: the trimmed stored property data must occur inside the
        ' supplied text. The WPropertyData <> "" test matters because IndexOf of an empty string
        ' returns 0 and would otherwise always match.
        If WPropData.Trim.ToLower().IndexOf(WPropertyData.Trim.ToLower) > -1 And WPropertyData <> "" Then
            bProp = True
        End If

        ' Both checks must pass; the return values follow the same convention as chRegMB.
        If bDiskS And bProp Then
            Return 10
        Else
            Dim ran As New Random()
            Return ran.Next(11, 1000)
        End If

    End Function




    ''' <summary>
    ''' Acts only when L is 10, the match value returned by chRegMB and chRegWM; any other L writes
    ''' nothing. SD and ED are OLE Automation day numbers.
    ''' </summary>
    Public Sub CLicense(ByVal Na As String, ByVal Se As String, ByVal SD As Integer, ByVal ED As Integer, ByVal L As Integer)

        If L = 10 Then
            objXML.WriteSetting("a", "a", "a", Crypt.EncryptString(SD.ToString, HH, Hash))
            objXML.WriteSetting("b", "b", "b", Crypt.EncryptString(ED.ToString, HH, Hash))

            ' DateAndTime is written out because the class's DateDiff field hides the function
            ' name; SD 45000 and ED 45365 store "365".
            Dim sResult As String = DateAndTime.DateDiff(DateInterval.Day, Date.FromOADate(SD), Date.FromOADate(ED)).ToString
            objXML.WriteSetting("h", "h", "h", Crypt.EncryptString(sResult, HH, Hash))

            objXML.WriteSetting("o", "o", "o", Crypt.EncryptString(Na, HH, Hash))
            objXML.WriteSetting("p", "p", "p", Crypt.EncryptString(Se, HH, Hash))

            ' Machine identity and an unlocked flag are written only for copies not yet
            ' registered, so a "-1" PCID is never overwritten.
            If Not isRegistered() Then
                Dim PCID As String = ""
                Dim IDType As Integer
                ' These locals hide the public PCID and IDType fields, so the fields keep their
                ' old values until LoadProgmanData runs again.
                reg.GetPCID(PCID, IDType)
                objXML.WriteSetting("d", "d", "d", Crypt.EncryptString(Boolean.FalseString, HH, Hash))
                objXML.WriteSetting("c", "c", "c", Crypt.EncryptString(PCID, HH, Hash))
                objXML.WriteSetting("e", "e", "e", Crypt.EncryptString(IDType.ToString, HH, Hash))
            End If
        End If

    End Sub

    ' Κλείδωμα Αξεσουάρ
    Public Sub LockLicense()
        ' Changes only the file; isLocked_ keeps its old value until LoadProgmanData or ReloadData
        ' runs.
        objXML.WriteSetting("d", "d", "d", Crypt.EncryptString(Boolean.TrueString, HH, Hash))
    End Sub

    ' Ξεκλείδωμα Αξεσουάρ
    Public Sub UnlockLicense()
        objXML.WriteSetting("d", "d", "d", Crypt.EncryptString(Boolean.FalseString, HH, Hash))
    End Sub

    ''' <summary>
    ''' Relies on fields filled by LoadProgmanData; Owner and ProductID are trimmed before the
    ''' emptiness test, PCID is not.
    ''' </summary>
    Public Function isSubscriptionVersion() As Boolean

        If PCID <> "" And PCID <> "-1" And Owner.Trim <> "" And ProductID.Trim <> "" Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Trial means neither registered nor a subscription copy, judged from the loaded fields.
    ''' </summary>
    Public Function isTrial() As Boolean

        If Not isRegistered_ And Not isSubscriptionVersion() Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
