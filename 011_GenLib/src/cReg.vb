Imports System.Management
Imports System.Windows.Forms

''' <summary>
''' Builds a PC identifier string from WMI values for the motherboard, the processor and the Windows
''' install date.
''' </summary>
Public Class cReg
    'Used for PCID (Find PC Serial)
    'PCID: ID for mobile / laptop @ uniquePC

    Public Const ID_Moth_Cpu As Integer = 0
    Public Const ID_Moth_OSDate As Integer = 1
    Public Const ID_Cpu_OSDate As Integer = 2


    ''' <summary>
    ''' Returns one entry per instance of the WMI class, or Nothing when the query finds no
    ''' instances, because result is then never sized.
    ''' </summary>
    Public Function WMI_QUERY(ByVal WMI_Class As String, ByVal WMI_Property As String) As String()
        ' Create a query object for results, 
        'then create a ManagementObject searcher which runs the query.
        'Get the results from the query.
        Dim result() As String



        Dim moCollection As ManagementObjectCollection
        Dim moQuery As ObjectQuery
        Dim moSearch As ManagementObjectSearcher


        ' The class name goes straight into the WQL text, so it must be a valid WMI class name.
        Dim qry As String = "Select * from " & WMI_Class
        moQuery = New ObjectQuery(qry)

        moSearch = New ManagementObjectSearcher(moQuery)
        Using moSearch
        moCollection = moSearch.Get()
        Using moCollection
        Dim mo As ManagementObject
        Dim i As Integer
        For Each mo In moCollection
            Using mo
            ' The array grows by one for each item because the collection's count is not read
            ' first.
            ReDim Preserve result(i)
            result(i) = mo.Properties(WMI_Property).Value
            i = i + 1
            End Using
        Next mo
        End Using
        End Using
        WMI_QUERY = result
    End Function

    ''' <summary>
    ''' Same query as WMI_QUERY, but returns the whole collection so a caller can read several
    ''' properties from each object.
    ''' </summary>
    Public Function getManagmntObjColl(ByVal WMI_Class As String) As ManagementObjectCollection
        ' Create a query object for results, 
        'then create a ManagementObject searcher which runs the query.
        'Get the results from the query.


        Dim moCollection As ManagementObjectCollection
        Dim moQuery As ObjectQuery
        Dim moSearch As ManagementObjectSearcher


        Dim qry As String = "Select * from " & WMI_Class
        moQuery = New ObjectQuery(qry)

        moSearch = New ManagementObjectSearcher(moQuery)
        moCollection = moSearch.Get()
        getManagmntObjColl = moCollection

    End Function


    ' Motherboard SerialNumber & Product & Processor Id & Name
    Public Function MergeArrayToString(ByVal strArray() As String) As String
        Dim Ubnd As Integer
        Dim i As Integer
        Dim sRetVal As String
        If strArray Is Nothing Then
            MergeArrayToString = " "
        Else
            Ubnd = strArray.GetUpperBound(0)

            For i = 0 To Ubnd
                ' This replaces Nothing entries inside the caller's array.
                If strArray(i) Is Nothing Then
                    strArray(i) = ""
                End If
                sRetVal = sRetVal & strArray(i).Trim() & " "
            Next i
            MergeArrayToString = sRetVal
        End If
    End Function


    ''' <summary>
    ''' Returns "" when a required part is blank. It returns Nothing after an error, which is shown
    ''' in a message box, or for an unknown IDType.
    ''' </summary>
    Public Function GetID(ByVal IDType As Integer) As String
        Try
            Dim PCSerial As String = MergeArrayToString(WMI_QUERY("Win32_BaseBoard", "SerialNumber"))
            Dim PCMoth As String = MergeArrayToString(WMI_QUERY("Win32_BaseBoard", "Product"))
            Dim PCCpu As String = MergeArrayToString(WMI_QUERY("Win32_Processor", "ProcessorId"))
            Dim PCCpuName As String = MergeArrayToString(WMI_QUERY("Win32_Processor", "Name"))
            Dim PCOSDate As String
            ' The install date is only queried when the ID needs it. Otherwise PCOSDate stays
            ' Nothing.
            If IDType = ID_Cpu_OSDate Or IDType = ID_Moth_OSDate Then
                PCOSDate = WMIDateStringToDate(WMI_QUERY("Win32_OperatingSystem", "InstallDate")(0))
            End If

            Select Case IDType
                Case ID_Moth_Cpu
                    ' Trim is needed because MergeArrayToString returns " " for missing hardware.
                    ' The separators and trailing spaces are part of the ID, so changing them
                    ' changes every stored ID.
                    If PCSerial.Trim <> "" And PCCpu.Trim <> "" Then
                        Return PCSerial & " " & PCMoth & "  , " & PCCpu & " " & PCCpuName
                    Else
                        Return ""
                    End If
                Case ID_Cpu_OSDate
                    If PCCpu.Trim <> "" And PCOSDate.Trim <> "" Then
                        Return PCOSDate & " , " & PCCpu & " " & PCCpuName
                    Else
                        Return ""
                    End If
                Case ID_Moth_OSDate
                    If PCSerial.Trim <> "" And PCOSDate.Trim <> "" Then
                        Return PCOSDate & " , " & PCSerial & " " & PCMoth
                    Else
                        Return ""
                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Builds the same string as the ID_Moth_Cpu case, but without error handling.
    ''' </summary>
    Public Function GetMothOSDate() As String
        Dim PCSerial As String = MergeArrayToString(WMI_QUERY("Win32_BaseBoard", "SerialNumber"))
        Dim PCMoth As String = MergeArrayToString(WMI_QUERY("Win32_BaseBoard", "Product"))
        Dim PCCpu As String = MergeArrayToString(WMI_QUERY("Win32_Processor", "ProcessorId"))
        Dim PCCpuName As String = MergeArrayToString(WMI_QUERY("Win32_Processor", "Name"))

        If PCSerial.Trim <> "" And PCCpu.Trim <> "" Then
            Return PCSerial & " " & PCMoth & "  , " & PCCpu & " " & PCCpuName
        End If


    End Function
    ''' <summary>
    ''' Reads WMI's yyyyMMddHHmmss layout and ignores the UTC offset. The output has no zero
    ''' padding, and malformed text throws.
    ''' </summary>
    Function WMIDateStringToDate(ByVal dtmDate As String)
        Dim strDateTime As New Date(CInt(Left(dtmDate, 4)), CInt(Mid(dtmDate, 5, 2)), CInt(Mid(dtmDate, 7, 2)), CInt(Mid(dtmDate, 9, 2)), CInt(Mid(dtmDate, 13, 2)), CInt(Mid(dtmDate, 11, 2)))
        WMIDateStringToDate = strDateTime.Day.ToString & "/" & strDateTime.Month.ToString & "/" & strDateTime.Year.ToString & " " & strDateTime.TimeOfDay.Hours.ToString & ":" & strDateTime.TimeOfDay.Minutes.ToString & ":" & strDateTime.TimeOfDay.Seconds.ToString
    End Function
    ''' <summary>
    ''' Tries the ID types in a fixed order and keeps the first non-empty one. If every attempt
    ''' fails, PCid and IDType are left unchanged.
    ''' </summary>
    Public Sub GetPCID(ByRef PCid As String, ByRef IDType As Integer)
        'IDType:=0  ID made of: Motherboard And CPU
        'IDType:=1 : ID made of: (first installation OS) Date And Motherboard
        'where date must be got from method: WMI_QUERY("Win32_OperatingSystem", "InstallDate")(0)
        'Date format: YYYYMMDDHHMMSS.ms=UTCoffset 
        'IDType:=2 : ID made of: (first installation OS) Date And CPU
        'Don't change the order of theses IDs it's importent for the FindPCID system(updatepc dbDatApp "spUPDATE_MOTH_CPU_DATE"

        Dim ID As String
        ID = GetID(ID_Moth_Cpu)
        ' A Nothing from GetID compares equal to "" here, so an error falls through to the next
        ' type.
        If ID <> "" Then
            PCid = ID
            IDType = ID_Moth_Cpu
        Else
            ID = GetID(ID_Cpu_OSDate)
            If ID <> "" Then
                PCid = ID
                IDType = ID_Cpu_OSDate
            Else
                ID = GetID(ID_Moth_OSDate)
                If ID <> "" Then
                    PCid = ID
                    IDType = ID_Moth_OSDate
                End If

            End If
        End If


    End Sub


End Class
