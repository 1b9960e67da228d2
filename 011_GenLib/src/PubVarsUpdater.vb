''' <summary>
''' Holds shared integer positions 0 to 11 for product, update, beta and subscription fields, and
''' two message keys whose text equals their names; all are public mutable fields rather than
''' constants.
''' </summary>
Public Module PubVarsUpdater

    Public PRODUCT_NAME As Integer = 0
    Public PRODUCT_VERSION As Integer = 1
    Public UPDATE_PATH As Integer = 2
    Public UPDATE_FILESIZE As Integer = 3
    Public UPDATE_NOTES As Integer = 4
    Public UPDATE_FILENAME As Integer = 5
    Public ARRAY_LENGTH As Integer = 11
    Public BETA_ONLY As Integer = 7
    Public SUBSC_SERIAL As Integer = 8
    Public SUBSC_DATE_START As Integer = 9
    Public SUBSC_DATE_END As Integer = 10
    Public SERVICE_MSG As Integer = 11


    Public MSG_SERIAL_NOT_FOUND As String = "MSG_SERIAL_NOT_FOUND"
    Public MSG_SERIAL_ACTIVATE As String = "MSG_SERIAL_ACTIVATE"

End Module
