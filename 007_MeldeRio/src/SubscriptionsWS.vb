Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace rennerix_com_Subscriptions

    ''' <summary>
    ''' Client of the subscriptions web service (SOAP), at the URL of the setting
    ''' MeldeRio_rennerix_com_Subscriptions_SubscriptionsWS. GetSyncInfo hands the encrypted
    ''' product details over and returns the calendar-sync details; with no service at that address
    ''' the call fails.
    ''' </summary>
    <WebServiceBinding(Name:="SubscriptionsWSSoap", [Namespace]:="http://tempuri.org/")> _
    Public Class SubscriptionsWS
        Inherits SoapHttpClientProtocol

        Public Sub New()
            MyBase.New()
            Me.Url = My.Settings.MeldeRio_rennerix_com_Subscriptions_SubscriptionsWS
        End Sub

        <SoapDocumentMethod("http://tempuri.org/GetSyncInfo", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
        Public Function GetSyncInfo(ByVal values() As String) As String()
            Dim results() As Object = Me.Invoke("GetSyncInfo", New Object() {values})
            Return CType(results(0), String())
        End Function

    End Class

End Namespace
