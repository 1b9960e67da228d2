' Posts a subscription activation to the web service and returns the deserialized reply. It
' follows the same sequence as the trial registration calls: force TLS 1.2, serialize with
' Json.NET, POST, read and echo the body, then deserialize. Unlike the trial confirmation, the
' token arrives as its own argument and is written to the Authorization header as given, with no
' "Bearer " prefix, so the caller supplies the complete header value.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Security.Authentication
Imports Newtonsoft.Json

Public Class cSubscriptionManager
	Public Const mTls12 = SslProtocols.Tls12
	Public Const Tls12 = SecurityProtocolType.Tls12
	Const PRIRORO_PRODUCTION_URL As String = "https://127.0.0.1"

#Region " Public Procedures "
	Public Function SendSubscriptionActivationRequest(subscriptionActivation As cSubscriptionActivation, token As String) As cSubscriptionActivation
		' This assignment is process-wide and is made before the request is created, so the
		' connection it opens uses TLS 1.2.
		ServicePointManager.SecurityProtocol = DirectCast(Tls12, SecurityProtocolType)

		Dim url As String = PRIRORO_PRODUCTION_URL & "/api/app/activate_subscription"
		Dim httpRequest As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)
        Dim data() As Byte = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(subscriptionActivation))

        httpRequest.Method = "POST"
        httpRequest.ContentType = "application/json"
        httpRequest.Accept = "application/json"
        ' Must match the number of bytes written to the request stream below.
        httpRequest.ContentLength = data.Length
        ' The header value is the token exactly as passed; nothing is prepended.
        httpRequest.Headers.Add("Authorization", token)
        Using stream As Stream = httpRequest.GetRequestStream()
            stream.Write(data, 0, data.Length)
        End Using

        ' Get the response.
        Dim httpResponse As WebResponse = httpRequest.GetResponse()
        Dim sr As New StreamReader(httpResponse.GetResponseStream())
        Dim result As String = sr.ReadToEnd()
        Console.WriteLine(result)
        ' Properties are filled by the JsonProperty key names on cSubscriptionActivation;
        ' value-type fields missing from the reply stay at 0 or Date.MinValue.
        Dim receivedSubscriptionActivation As cSubscriptionActivation = JsonConvert.DeserializeObject(Of cSubscriptionActivation)(result)
        Return receivedSubscriptionActivation
    End Function
#End Region
End Class
