Imports System.Threading
Imports System.Xml
''' <summary>
''' Keeps one XML settings file in memory, addressed as root/element/subElement, with values held in
''' attributes or inner text. Each public read or write holds SyncLock Me, and each write saves the
''' whole document to the file given to the constructor.
''' </summary>
Public Class cINI_XML

    Private Const ROOT As String = "root"
    Private Const SLASH As String = "/"
    'XML
    Private XMLDoc As System.Xml.XmlDocument = New System.Xml.XmlDocument
    Private XMLNod As XmlNode
    Private XMLEl As XmlElement
    Private strXMLDocFileName As String
    'Misc Variables
    Public Busy As Boolean

    ''' <summary>
    ''' Creates the element and subelement when missing, then sets the attribute. The document
    ''' element must be named root, or XMLNod is Nothing and AppendChild throws. A blank attribute
    ''' name skips the assignment, but the file is still saved.
    ''' </summary>
    Public Sub WriteSetting(ByVal strElement As String, ByVal strSubElement As String, ByVal strSubElementAttribute As String, ByVal strData As String)
        SyncLock Me
            Dim nod2 As Xml.XmlElement
            Interlocked.Exchange(Busy, True)
            XMLNod = XMLDoc.SelectSingleNode(ROOT)
            If CheckXPathIfExists(ROOT & SLASH & strElement) = False Then
                nod2 = XMLDoc.CreateElement(strElement)
                XMLNod.AppendChild(nod2)
            End If
            XMLNod = XMLDoc.SelectSingleNode(ROOT & SLASH & strElement)
            If CheckXPathIfExists(ROOT & SLASH & strElement & SLASH & strSubElement) = False Then
                nod2 = XMLDoc.CreateElement(strSubElement)
                XMLNod.AppendChild(nod2)
            End If
            If Not strSubElementAttribute.Trim = "" Then
                ' The indexer returns the first child element with that name, which was created
                ' above if it was missing.
                XMLNod(strSubElement).SetAttribute(strSubElementAttribute, strData)
            End If
            XMLDoc.Save(XMLDocFileName)
            Interlocked.Exchange(Busy, False)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Returns the attribute value, or strDefaultValue when the node or attribute is missing, the
    ''' value is empty, or any exception occurs. A missing attribute throws NullReferenceException,
    ''' and the Catch turns it into the default.
    ''' </summary>
    Public Function GetSetting(ByVal strElement As String, ByVal strSubElement As String, ByVal strSubElementAttribute As String, ByVal strDefaultValue As String) As String
        Dim strGetSetting As String
        Dim xmlNode As System.Xml.XmlNode

        Try
            SyncLock Me
                Interlocked.Exchange(Busy, True)
                xmlNode = XMLDoc.SelectSingleNode(ROOT & SLASH & strElement & SLASH & strSubElement)
                If xmlNode IsNot Nothing Then
                    strGetSetting = XMLDoc.SelectSingleNode(ROOT & SLASH & strElement & SLASH & strSubElement).Attributes(strSubElementAttribute).Value
                End If
                ' A VB string comparison treats Nothing as "", so a missing node also reaches the
                ' default here.
                If strGetSetting = "" Then
                    Return strDefaultValue
                Else
                    Return strGetSetting
                End If
            End SyncLock

        Catch ex As System.Exception
            Return strDefaultValue
        Finally
            Interlocked.Exchange(Busy, False)
        End Try

    End Function

    ''' <summary>
    ''' Returns the InnerText, which is all descendant text joined, or the default when that text is
    ''' empty or the node is missing.
    ''' </summary>
    Public Function GetTextBetween(ByVal strElement As String, ByVal strSubElement As String, ByVal strDefaultValue As String) As String
        Dim strGetTextBetween As String
        Try
            SyncLock Me
                Interlocked.Exchange(Busy, True)
                strGetTextBetween = XMLDoc.SelectSingleNode(ROOT & SLASH & strElement & SLASH & strSubElement).InnerText
                If strGetTextBetween = "" Then
                    Return strDefaultValue
                Else
                    Return strGetTextBetween
                End If
            End SyncLock

        Catch ex As System.Exception
            Return strDefaultValue
        Finally
            Interlocked.Exchange(Busy, False)
        End Try
    End Function

    Public Sub New(ByVal strFileName As String)
        Try
            XMLDoc.XmlResolver = Nothing
            XMLDoc.Load(strFileName)
            ' The file name is stored only after a successful load; Load throws for a missing or
            ' malformed file.
            strXMLDocFileName = strFileName
        Catch xmlEx As Exception
            Throw xmlEx
        End Try

    End Sub

    Public ReadOnly Property XMLDocFileName() As String
        Get
            Return strXMLDocFileName
        End Get
    End Property

    ''' <summary>
    ''' Names become XPath steps, so a name containing "/" adds a level, and invalid syntax throws
    ''' an XPathException.
    ''' </summary>
    Private Function CheckXPathIfExists(ByVal strXPath As String) As Boolean
        Try
            If IsNothing(XMLDoc.SelectSingleNode(strXPath)) Then
                Return False
            End If
            Return True
        Catch xmlEx As Exception
            Throw xmlEx
        End Try
    End Function

    ''' <summary>
    ''' Reloads from disk to pick up changes made outside this instance. If Load throws, XMLDoc
    ''' stays a new empty document.
    ''' </summary>
    Public Sub Refresh()
        XMLDoc = Nothing
        XMLDoc = New System.Xml.XmlDocument
        XMLDoc.XmlResolver = Nothing
        XMLDoc.Load(strXMLDocFileName)
    End Sub

End Class
