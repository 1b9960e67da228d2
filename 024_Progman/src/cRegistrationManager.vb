' Sends trial registration requests to a web service as JSON over HTTPS and turns each JSON reply
' back into a cTrialRegistration. Both methods take the same path: force TLS 1.2 process-wide,
' serialize the argument with Json.NET, POST it, read the whole reply, echo it to the console and
' deserialize it. Only the confirm call adds an authorization header, built from the argument's
' Token, so that property has to hold a token before ConfirmTrialRegistration is called.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Security.Authentication
Imports Newtonsoft.Json

Public Class cRegistrationManager
    Public Const mTls12 = SslProtocols.Tls12
    ''' <summary>
    ''' Cast back to SecurityProtocolType when assigned to ServicePointManager.SecurityProtocol
    ''' below.
    ''' </summary>
    Public Const Tls12 = SecurityProtocolType.Tls12
    ''' <summary>
    ''' Base address that each endpoint path is appended to.
    ''' </summary>
    Const PRIRORO_PRODUCTION_URL As String = "https://127.0.0.1"

#Region " Public Procedures "
	Public Function SendTrialRegistrationRequest(trialRegistration As cTrialRegistration) As cTrialRegistration
		' This setting is shared by the whole application domain and applies to connections opened
		' after it, so it is assigned before the request is created.
		ServicePointManager.SecurityProtocol = DirectCast(Tls12, SecurityProtocolType)

		Dim url As String = PRIRORO_PRODUCTION_URL & "/api/app/activate_trial"
		Dim httpRequest As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
		Dim data() As Byte = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(trialRegistration))

		httpRequest.Method = "POST"
		httpRequest.ContentType = "application/json"
		httpRequest.Accept = "application/json"
		' Must equal the bytes written below, since HttpWebRequest rejects a body longer or
		' shorter than the declared length.
		httpRequest.ContentLength = data.Length
		' Disposing the stream completes the body; GetResponse is only called after that.
		Using stream As Stream = httpRequest.GetRequestStream()
			stream.Write(data, 0, data.Length)
		End Using

		' Get the response.
		Dim httpResponse As WebResponse = httpRequest.GetResponse()
		Dim sr As New StreamReader(httpResponse.GetResponseStream())
		Dim result As String = sr.ReadToEnd()
		Console.WriteLine(result)
		' Keys are matched through the JsonProperty names on cTrialRegistration; keys absent from
		' the reply leave their properties at default values.
		Dim receivedTrialRegistration As cTrialRegistration = JsonConvert.DeserializeObject(Of cTrialRegistration)(result)
		Return receivedTrialRegistration
	End Function


	Public Function ConfirmTrialRegistration(trialRegistration As cTrialRegistration) As cTrialRegistration
		ServicePointManager.SecurityProtocol = DirectCast(Tls12, SecurityProtocolType)

		Dim url As String = PRIRORO_PRODUCTION_URL & "/api/app/confirm_trial"
		Dim httpRequest As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
		Dim data() As Byte = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(trialRegistration))

		httpRequest.Method = "POST"
		httpRequest.ContentType = "application/json"
		httpRequest.Accept = "application/json"
		' Sent as "Bearer " followed by the token; a Nothing Token gives the bare prefix.
		httpRequest.Headers.Add("Authorization", $"Bearer {trialRegistration.Token}")
		httpRequest.ContentLength = data.Length
		Using stream As Stream = httpRequest.GetRequestStream()
			stream.Write(data, 0, data.Length)
		End Using

		' Get the response.
		Dim httpResponse As WebResponse = httpRequest.GetResponse()
		Dim sr As New StreamReader(httpResponse.GetResponseStream())
		Dim result As String = sr.ReadToEnd()
		Console.WriteLine(result)
		Dim receivedTrialRegistration As cTrialRegistration = JsonConvert.DeserializeObject(Of cTrialRegistration)(result)
		Return receivedTrialRegistration
	End Function
#End Region
End Class
