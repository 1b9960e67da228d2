' Holds one trial registration, serialized by cRegistrationManager as the request body and rebuilt
' from each reply. Every property is mapped to a JSON key by a Json.NET attribute and none is
' excluded, so a request carries all fields, including Email and Password, under the keys
' "_protected_@@_email" and "_protected_@@_password". The reply from the activate call supplies
' Token, which ConfirmTrialRegistration sends back as a bearer token. Two sets of outcome values
' are declared: Int16 REG_ codes and RES_ strings, and only the strings match the type of Result.
Imports Newtonsoft.Json

Public Class cTrialRegistration
    ''' <summary>
    ''' Numeric outcome codes, separate from the string Result values below.
    ''' </summary>
    Public Const REG_OK				    As Int16 =  0
    Public Const REG_ID_EXISTS	        As Int16 =  1
    Public Const REG_ERROR				As Int16 =  2
    Public Const REG_NO_SUCH_USER       As Int16 =  3
    ''' <summary>
    ''' Strings that can be compared with Result after a reply is deserialized.
    ''' </summary>
    Public Const RES_SUCCESS As String = "RES_SUCCESS"
    Public Const RES_EMAIL_OR_PASSWORD_DOES_NOT_EXIST As String = "RES_EMAIL_OR_PASSWORD_DOES_NOT_EXIST"
    Public Const RES_EMAIL_NOT_VERIFIED As String = "RES_EMAIL_NOT_VERIFIED"
    Public Const RES_TRIAL_NOT_AVAILABLE_FOR_PRODUCT_VERSION As String = "RES_TRIAL_NOT_AVAILABLE_FOR_PRODUCT_VERSION"
    Public Const RES_REACHED_MAXIMUM_TRIAL_REGISTRATIONS As String = "RES_REACHED_MAXIMUM_TRIAL_REGISTRATIONS"
	
    Private _Result As String
    <JsonProperty("result")>
    Public Property Result() As String
        Get
            Return _Result
        End Get
        Set(ByVal value As String)
            _Result = value
        End Set
    End Property

    Private _ResultData As String
    <JsonProperty("result_data")>
    Public Property ResultData() As String
        Get
            Return _ResultData
        End Get
        Set(ByVal value As String)
            _ResultData = value
        End Set
    End Property

    ''' <summary>
    ''' Int64 with default 0, so an unset ID is still serialized as 0.
    ''' </summary>
    Private _ID As Int64
	<JsonProperty("id")>
	Public Property ID() As Int64
		Get
			Return _ID
		End Get
        Set(ByVal value As Int64)
            _ID = value
        End Set
    End Property

    Private _ProductName As String
    <JsonProperty("product_name")>
    Public Property ProductName() As String
        Get
            Return _ProductName
        End Get
        Set(ByVal value As String)
            _ProductName = value
        End Set
    End Property

    Private _ProductVersion As String
    <JsonProperty("product_version")>
    Public Property ProductVersion() As String
        Get
            Return _ProductVersion
        End Get
        Set(ByVal value As String)
            _ProductVersion = value
        End Set
    End Property

    ''' <summary>
    ''' Identifier sent with PC_ID_Type; the pair is serialized under "pc_id" and "pc_id_type".
    ''' </summary>
    Private _PC_ID As String
    <JsonProperty("pc_id")>
    Public Property PC_ID() As String
        Get
            Return _PC_ID
        End Get
        Set(ByVal value As String)
            _PC_ID = value
        End Set
    End Property

    Private _PC_ID_Type As Integer
    <JsonProperty("pc_id_type")>
    Public Property PC_ID_Type() As Integer
        Get
            Return _PC_ID_Type
        End Get
        Set(ByVal value As Integer)
            _PC_ID_Type = value
        End Set
    End Property

    Private _Email As String
    ''' <summary>
    ''' The key is used exactly as written, both when serializing and when reading a reply.
    ''' </summary>
    <JsonProperty("_protected_@@_email")>
    Public Property Email() As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property

	Private _Password As String
	<JsonProperty("_protected_@@_password")>
	Public Property Password() As String
		Get
			Return _Password
		End Get
		Set(ByVal value As String)
			_Password = value
		End Set
	End Property

    ''' <summary>
    ''' Value type: an unset date is serialized as Date.MinValue, and a missing key in a reply
    ''' leaves it there.
    ''' </summary>
    Private _StartDate As Date
    <JsonProperty("start_date")>
    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(ByVal value As Date)
            _StartDate = value
        End Set
    End Property

    Private _EndDate As Date
    <JsonProperty("end_date")>
    Public Property EndDate() As Date
        Get
            Return _EndDate
        End Get
        Set(ByVal value As Date)
            _EndDate = value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the activation reply; ConfirmTrialRegistration puts it in the Authorization
    ''' header and also sends it in the body.
    ''' </summary>
    Private _Token As String
    <JsonProperty("token")>
    Public Property Token() As String
        Get
            Return _Token
        End Get
        Set(ByVal value As String)
            _Token = value
        End Set
    End Property

End Class
