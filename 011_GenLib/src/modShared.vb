' Shared helpers for reformatting date text, fitting and centring images, splitting file paths,
' turning images and files into bytes, mapping database nulls to defaults, and exporting a
' DataTable to CSV. The functions keep no state between calls and can be called in any order.
' CreateCSVFile passes each cell through FixCSVField for quoting. The SubclassHWND class at the
' end watches window messages. When a message's LParam is the handle of a ScrollBar control, it
' shows that scroll bar's Maximum and then passes the message on.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.IO
Public Module modShared

    Private Const Slash As String = "/"

#Region " Các hàm xử lý chuỗi  "

    '***************************************************

    'Purpose: Convert date from dd/mm/yyyy to mm/dd/yyyy
    'Inputs: strDate
    'Returns: American Format Date
    'Assumes: User passes in valid Vietnam formatted date
    'Effects: None

    Public Function GetAmericanDate(ByVal strDate As String) As String

        ' Date.Parse reads the day before the month and throws FormatException if the text is not
        ' a date.
        Dim dt As Date = Date.Parse(strDate, New System.Globalization.CultureInfo("el-GR"))
        ' Month and day are written without zero padding, so input holding day 5 and month 3 comes
        ' back as 3/5 followed by the year.
        Return dt.Month & Slash & dt.Day & Slash & dt.Year
    End Function


#End Region

#Region " Các hàm về image,rectangle "

    ''' <summary>
    ''' Fits the source size to the destination by dividing both sides by the ratio of the side with
    ''' the larger pixel overshoot, then repeats once on the rounded result. Only Width and Height
    ''' are set, so X and Y stay zero. Example: 800x400 into 200x200 gives excesses 600 and 200, so
    ''' the ratio is 4 and the first pass is 200x100. In the second pass the excesses are 0 and
    ''' -100, so the ratio is 1 and the result stays 200x100.
    ''' </summary>
    Public Function GetScaledRectangle(ByVal SourceRectangle As System.Drawing.Rectangle, ByVal DestinationRectangle As System.Drawing.Rectangle) As System.Drawing.Rectangle

        Dim ScaledRectangle As New System.Drawing.Rectangle

        Dim FirstScaledRectangle As New System.Drawing.Rectangle

        Dim WidthExcess As Integer
        Dim HeightExcess As Integer

        Dim Ratio As Double


        WidthExcess = SourceRectangle.Width - DestinationRectangle.Width
        HeightExcess = SourceRectangle.Height - DestinationRectangle.Height

        If WidthExcess > HeightExcess Then

            Ratio = SourceRectangle.Width / DestinationRectangle.Width

        Else

            Ratio = SourceRectangle.Height / DestinationRectangle.Height

        End If

        FirstScaledRectangle.Width = CType(SourceRectangle.Width / Ratio, Integer)
        FirstScaledRectangle.Height = CType(SourceRectangle.Height / Ratio, Integer)

        WidthExcess = FirstScaledRectangle.Width - DestinationRectangle.Width
        HeightExcess = FirstScaledRectangle.Height - DestinationRectangle.Height

        ' The second pass works from the rounded first result; when one side already matches the
        ' destination, the ratio is 1 and the size does not change.
        If WidthExcess > HeightExcess Then

            Ratio = FirstScaledRectangle.Width / DestinationRectangle.Width

        Else

            Ratio = FirstScaledRectangle.Height / DestinationRectangle.Height

        End If

        ScaledRectangle.Width = CType(FirstScaledRectangle.Width / Ratio, Integer)
        ScaledRectangle.Height = CType(FirstScaledRectangle.Height / Ratio, Integer)

        Return ScaledRectangle

    End Function

    '***************************************************

    Public Function GetCenteredImage(ByVal Image As System.Drawing.Image, ByVal ParentRectangle As System.Drawing.Rectangle, ByVal ChildRectangle As System.Drawing.Rectangle, ByVal GraphicsInterpolationMode As System.Drawing.Drawing2D.InterpolationMode, ByVal GraphicsUnit As System.Drawing.GraphicsUnit, ByVal xPadding As Integer, ByVal yPadding As Integer) As System.Drawing.Image

        ' The canvas takes the parent's size; ChildRectangle is a structure passed ByVal, so
        ' moving its X and Y below leaves the caller's copy untouched.
        Dim GraphicsImage As New System.Drawing.Bitmap(ParentRectangle.Width, ParentRectangle.Height)

        Dim ImageGraphics As System.Drawing.Graphics

        ImageGraphics = Graphics.FromImage(GraphicsImage)
        ImageGraphics.PageUnit = GraphicsUnit
        ImageGraphics.InterpolationMode = GraphicsInterpolationMode

        ' Centres the child: a parent 300 wide and a child 200 wide give X = 50. CInt rounds
        ' halves to even, so a gap of 101 gives 50.5, which becomes 50.
        ChildRectangle.X = CInt((ParentRectangle.Width - ChildRectangle.Width) / 2)
        ChildRectangle.Y = CInt((ParentRectangle.Height - ChildRectangle.Height) / 2)

        Dim BackgroundColor As New System.Drawing.SolidBrush(System.Drawing.Color.White)

        ' The whole canvas is filled white first, so any area the image does not cover comes out
        ' white rather than transparent.
        ImageGraphics.FillRectangle(BackgroundColor, ParentRectangle)
        BackgroundColor.Dispose()

        ' DrawImage stretches the image to the child rectangle's size at the centred position.
        ImageGraphics.DrawImage(Image, ChildRectangle)

        ' Only the Graphics is disposed; the returned bitmap belongs to the caller.
        ImageGraphics.Dispose()
        ImageGraphics = Nothing

        Return GraphicsImage

    End Function

    '***************************************************
    Public Function GetFileNameWithExtension(ByVal FullPath As String) As String

        Dim FolderSeparator As String = "\"
        Dim TotalLength As Integer
        Dim LastSeparatorPosition As Integer
        Dim FileNameAndExtension As String

        ' A trailing backslash is dropped, so a folder path yields its last folder name. With no
        ' backslash, LastIndexOf gives -1 and the whole string comes back. Only backslash counts
        ' as a separator. Example: a\b.txt gives b.txt.
        If FullPath.EndsWith(FolderSeparator) Then

            FullPath = FullPath.Remove((FullPath.Length - 1), 1)

        End If

        LastSeparatorPosition = FullPath.LastIndexOf(FolderSeparator)

        FileNameAndExtension = FullPath.Substring(LastSeparatorPosition + 1)

        Return FileNameAndExtension

    End Function

    '***************************************************

    Public Function GetFileNameOnly(ByVal FullPath As String) As String

        Dim ExtensionSeparator As String = "."
        Dim FolderSeparator As String = "\"
        Dim TotalLength As Integer
        Dim ExtSeparatorPosition As Integer
        Dim LastSeparatorPosition As Integer
        Dim FileName As String

        If FullPath.EndsWith(FolderSeparator) Then
            FullPath = FullPath.Remove((FullPath.Length - 1), 1)
        End If
        ' If there is no dot, or the last dot sits in a folder name before the last backslash, the
        ' cut point moves to the string end so nothing is removed. Example: a.b\c gives c, and
        ' a\c.tar.gz gives c.tar because only the last extension is cut.
        ExtSeparatorPosition = FullPath.LastIndexOf(ExtensionSeparator)
        LastSeparatorPosition = FullPath.LastIndexOf(FolderSeparator)
        If ExtSeparatorPosition <= LastSeparatorPosition Then
            ExtSeparatorPosition = FullPath.Length
        End If
        FileName = FullPath.Substring(LastSeparatorPosition + 1, ExtSeparatorPosition - LastSeparatorPosition - 1)
        Return FileName

    End Function
#End Region


#Region " Chuyền đổi hình thành mảng byte và ngược lại "

    Public Function byteArrayToImage(ByVal byteArrayIn As Byte()) As System.Drawing.Image

        ' The MemoryStream is not disposed because Image.FromStream needs its stream open for as
        ' long as the image is used. Bytes that are not a known image format make FromStream
        ' throw.
        If byteArrayIn Is Nothing Then
            Return Nothing
        End If

        Dim ms As MemoryStream

        ms = New MemoryStream(byteArrayIn)

        Dim returnImage As System.Drawing.Image
        returnImage = System.Drawing.Image.FromStream(ms)
        Return returnImage

    End Function

    Public Function imageToByteArray(ByVal imageIn As System.Drawing.Image, ByVal imgFormat As System.Drawing.Imaging.ImageFormat) As Byte()
        ' Encodes the image in the given format in memory and returns the stream's bytes; Nothing
        ' in gives Nothing out.
        If imageIn Is Nothing Then
            Return Nothing
        End If

        Dim ms As MemoryStream
        ms = New MemoryStream
        imageIn.Save(ms, imgFormat)
        Return ms.ToArray
    End Function


#End Region


#Region " Các hàm về xử lý file  "

    Public Function FileToByteArray(ByRef File As FileInfo) As Byte()
        ' The whole file is read into memory in one call, and a missing file throws.
        Dim bytes As Byte() = System.IO.File.ReadAllBytes(File.FullName)
        Return bytes
    End Function

#End Region


#Region " Các hàm xử lý dữ liệu "

    '***************************************************

    'Purpose: This function converts DBNull values to a given default.
    'Inputs:  The value to convert and the value to return for DBNull or Nothing.
    'Returns: NullReturnValue if the value is DBNull or Nothing, value of the object otherwise
    'Allows the calling function to return a default, therefore making the calling routine
    'easier to read and understand

    Public Function ConvertDBNull(Of T)(ByVal value As Object, ByVal NullReturnValue As T) As T

        ' Both DBNull and Nothing return the supplied default, and any other value is converted to
        ' T. Example: a null quantity column read with a default of 0 returns 0.
        If value Is DBNull.Value OrElse value Is Nothing Then
            Return NullReturnValue
        Else
            Return CType(value, T)
        End If

    End Function

    '***************************************************

    'Purpose: This function converts empty strings to Nothing.
    'Inputs: The form field to convert if empty
    'Returns: The trimmed input value, or nothing if the value is an empty string
    'Assumes: User passes in a valid form field value
    '         Return Nothing if the form field is an empty string, so we can use this value to ignore the param when
    '         concatention our sql string, otherwise we may have the situation were an equal sign is present with no field value
    'Effects: None

    Public Function ConvertEmptyStringToNothing(ByVal in_str As String) As String

        ' Nothing passes through unchanged, whitespace-only text trims to empty and becomes
        ' Nothing, and other text comes back trimmed.
        If in_str Is Nothing Then
            Return in_str
        End If

        in_str = in_str.Trim

        If in_str = String.Empty Then
            Return Nothing
        Else
            Return in_str
        End If

    End Function

    '***************************************************

#End Region


#Region " Various function ^^ "


    Public Function AddDateAndTimeToString(ByVal strString As String) As String

        ' Caps the text at 90 characters, then cuts off any earlier @@@ stamp found within that
        ' text, so restamping its own output replaces the stamp instead of stacking a new one. A
        ' marker at position 0 is kept, because only pos > 0 truncates.
        If strString.Length > 90 Then
            strString = strString.Substring(0, 90)
        End If

        Dim pos As Integer = strString.LastIndexOf("@@@")

        If pos > 0 Then
            strString = strString.Substring(0, pos)
        End If
        Dim SysDate As String = System.Globalization.DateTimeFormatInfo.CurrentInfo.DateSeparator
        Dim SysTime As String = System.Globalization.DateTimeFormatInfo.CurrentInfo.TimeSeparator
        ' The current culture's date and time separators become dashes and spaces become
        ' underscores before the stamp is appended after @@@.
        Dim strDate As String = Now.ToString.Replace(SysDate, "-").Replace(" ", "_").Replace(SysTime, "-")
        Return String.Concat(strString, "@@@", strDate)

    End Function


    '****************************************************

    'Hàm này dùng để kết hợp 1 mảng chuỗi lại, ngăn cách bởi tham số dessep

    Public Function MakeSearatedString(ByVal str() As String, ByVal description() As String, ByVal dessep As String, ByVal delimeter As String) As String
        ' Skips empty or Nothing entries, since VB treats Nothing as equal to "". Each kept entry
        ' gets its description and dessep in front when that description is not empty, and kept
        ' entries are joined by delimeter. Example: str {a, "", c}, description {X, Y, ""}, dessep
        ' ":" and delimeter ";" give X:a;c. description must be at least as long as str.
        Dim strOutput As String = ""
        Dim start As Boolean = False

        For i As Integer = 0 To str.GetUpperBound(0)
            If str(i) <> "" Then
                If start = False Then
                    If description(i) <> "" Then
                        strOutput = description(i) & dessep & str(i)
                    Else
                        strOutput = str(i)
                    End If
                    start = True
                Else
                    If description(i) <> "" Then
                        strOutput &= delimeter & description(i) & dessep & str(i)
                    Else
                        strOutput &= delimeter & str(i)
                    End If

                End If
            End If
        Next i

        Return strOutput
    End Function


    '****************************************************


#End Region

    '****************************************************

    'If/Else Function to simulate VB IIf in C#
    Public Function myIIf(Of T)(ByRef expression As Boolean, ByRef truePart As T, ByRef falsePart As T) As T


        ' Both parts arrive already evaluated by the caller; only the choice between them happens
        ' here.
        If expression = True Then Return truePart Else Return falsePart


    End Function


    '****************************************************

    Public Function GetScaledBitmap(ByVal Img As System.Drawing.Bitmap, ByVal imgSize As System.Drawing.Size) As System.Drawing.Bitmap

        Dim ImgScaledBitmap As System.Drawing.Bitmap
        Dim ScaledImageGraphics As System.Drawing.Graphics

        ' Takes the smaller scale factor, so the whole image fits inside imgSize with its
        ' proportions kept; smaller images are enlarged. Example: 400x200 into 100x100 gives cx
        ' 0.25 and cy 0.5, so the ratio is 0.25 and the result is 100x50.
        Dim cx As Double = imgSize.Width / Img.Width
        Dim cy As Double = imgSize.Height / Img.Height
        Dim ratio As Double

        If cx < cy Then
            ratio = cx
        Else
            ratio = cy
        End If

        Dim size As System.Drawing.Size = New System.Drawing.Size(CInt(Img.Width * ratio), CInt(Img.Height * ratio))

        ImgScaledBitmap = New System.Drawing.Bitmap(size.Width, size.Height)

        ScaledImageGraphics = System.Drawing.Graphics.FromImage(ImgScaledBitmap)

        ScaledImageGraphics.PageUnit = System.Drawing.GraphicsUnit.Pixel

        ScaledImageGraphics.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.High
        ScaledImageGraphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality

        ScaledImageGraphics.DrawImage(Img, 0, 0, size.Width, size.Height)
        ' The new bitmap is returned to the caller, who owns it; only the Graphics is disposed
        ' here.
        ScaledImageGraphics.Dispose()

        Return ImgScaledBitmap

    End Function

    Public Sub CreateCSVFile(ByVal dt As DataTable, ByVal strFilePath As String, ByVal ReplaceCol As Dictionary(Of String, String))
        ' Overwrites any existing file and writes UTF-8 with a byte order mark. ReplaceCol must
        ' not be Nothing. The header uses each column's Caption, swapped for the ReplaceCol value
        ' when the caption is a key, and is written without FixCSVField quoting.
        Dim sw As New StreamWriter(strFilePath, False, System.Text.Encoding.UTF8)

        Dim count As Integer = dt.Columns.Count
        For i = 0 To count - 1
            If ReplaceCol.ContainsKey(dt.Columns(i).Caption) Then
                sw.Write(ReplaceCol(dt.Columns(i).Caption))
            Else
                sw.Write(dt.Columns(i).Caption)
            End If
            If i < count - 1 Then
                sw.Write(",")
            End If
        Next

        sw.Write(sw.NewLine)

        Dim row As DataRow

        For Each row In dt.Rows
            For i = 0 To count - 1
                ' A DBNull cell leaves an empty field between commas. Every other value is quoted,
                ' so commas, quotes and line breaks inside it stay within one field.
                If Not Convert.IsDBNull(row(i)) Then
                    sw.Write(FixCSVField(row(i).ToString()))
                End If

                If i < count - 1 Then
                    sw.Write(",")
                End If
            Next

            sw.Write(sw.NewLine)
        Next
        sw.Close()
    End Sub

    Public Function FixCSVField(ByVal str As String) As String
        Dim resultStr As String
        ' Wraps the text in double quotes and doubles each inner quote: a"b becomes "a""b".
        resultStr = Chr(34) & str.Replace(Chr(34), Chr(34) & Chr(34)) & Chr(34)
        Return resultStr
    End Function


End Module

''' <summary>
''' Once attached to a window handle, this class sees every message sent to that window. If LParam
''' is the handle of a managed ScrollBar, it shows that scroll bar's Maximum in a message box.
''' </summary>
Public Class SubclassHWND
    Inherits System.Windows.Forms.NativeWindow

    Public Const EM_SCROLLCARET As Integer = &HB7

    Protected Overrides Sub WndProc(ByRef m As Message)
        Dim SBar As ScrollBar

        Try
            ' Control.FromHandle gives Nothing for handles that are not managed controls, and
            ' TryCast gives Nothing for controls that are not ScrollBars. Any exception is
            ' swallowed so the base handler still runs.
            SBar = TryCast(Control.FromHandle(m.LParam), ScrollBar)
            If Not SBar Is Nothing Then
                MessageBox.Show(SBar.Maximum)
            End If

        Catch ex As Exception

        End Try
        ' Forwarding each message to the base keeps the window's default handling; without it the
        ' window would stop processing messages.
        MyBase.WndProc(m)
    End Sub
End Class
