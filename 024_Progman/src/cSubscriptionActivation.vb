' Holds one subscription activation, used both as the JSON request body and as the parsed reply.
' Each property is mapped to a snake_case key by a Json.NET attribute, so the same object is
' serialized by cSubscriptionManager and rebuilt from the service's answer. Result is a plain
' string that can be compared with the RES_ constants, and ResultData carries any accompanying
' text. GetFullName is the only logic and builds a display name from the two name parts.
Imports Newtonsoft.Json

Public Class cSubscriptionActivation
	''' <summary>
	''' Result values that can be compared against the reply's Result string.
	''' </summary>
	Public Const RES_SUCCESS As String = "RES_SUCCESS"
	Public Const RES_SERIAL_ALREADY_ACTIVATED_DIFFERENT_PCID As String = "RES_SERIAL_ALREADY_ACTIVATED_DIFFERENT_PCID"
    Public Const RES_AUTH_USER_EMAIL_NOT_MATCH As String = "RES_AUTH_USER_EMAIL_NOT_MATCH"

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

	''' <summary>
	''' Free-form text returned alongside Result; its content is not interpreted here.
	''' </summary>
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

	Private _FirstName As String
	<JsonProperty("first_name")>
	Public Property FirstName() As String
		Get
			Return _FirstName
		End Get
		Set(ByVal value As String)
			_FirstName = value
		End Set
	End Property

    Private _LastName As String
    <JsonProperty("last_name")>
    Public Property LastName() As String
        Get
            Return _LastName
        End Get
        Set(ByVal value As String)
            _LastName = value
        End Set
    End Property

    Private _SerialNumber As String
    <JsonProperty("serial_number")>
    Public Property SerialNumber() As String
        Get
            Return _SerialNumber
        End Get
        Set(ByVal value As String)
            _SerialNumber = value
        End Set
    End Property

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

	''' <summary>
	''' Integer that goes with PC_ID; no values are defined in this class.
	''' </summary>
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

	''' <summary>
	''' Date is a value type, so when the key is missing from a reply this stays at Date.MinValue
	''' rather than Nothing.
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
	''' Serialized with the other fields; the request's authorization header is passed separately to
	''' SendSubscriptionActivationRequest.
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

#Region " Public Procedures "
	''' <summary>
	''' VB concatenation treats Nothing as empty, and Trim drops the joining space when a part is
	''' missing: FirstName "Ann" with LastName Nothing gives "Ann " and then "Ann"; both Nothing
	''' give "".
	''' </summary>
	Public Function GetFullName() As String
		Return Trim(FirstName & " " & LastName)
	End Function
#End Region
End Class
