' Client proxy for a SOAP trial-activation service whose endpoint comes from its own application
' setting. It offers CreateKeyFile (string array in, string array out) and Confirmation (an ID in,
' nothing out). Each can be called synchronously, through Begin/End, or through an Async method
' that reports completion on a public event via a lazily cached callback. Url and
' UseDefaultCredentials share a flag telling whether credentials were chosen by the caller. That
' flag decides whether leaving a localhost endpoint turns default credentials back off.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace local_TrialActivation
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TrialActivationWSSoap", [Namespace]:="http://trialservice.example/webservices/")>  _
    Public Class TrialActivationWS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion callback for CreateKeyFileAsync, assigned on first use.
        ''' </summary>
        Private CreateKeyFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConfirmationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor turned default credentials on for a local endpoint. Any
        ''' later assignment through UseDefaultCredentials sets it True.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Goes through the shadowing Url setter rather than the base property.
            Me.Url = My.MySettings.Default.Progman_local_TrialActivation_TrialActivationWS
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowing setter sets the explicit flag, so it is reset right after.
                ' Reordering these two lines would leave the flag True and block the later reset
                ' in the Url setter.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote starting endpoint is treated as an explicit choice, so Url changes
                ' leave credentials alone.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the credentials were
                ' implicit, and the new URL is not local. Moving from localhost on port 5000 to a
                ' remote host turns credentials off, while moving between two local URLs keeps
                ' them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Uses the base property so the flag is not marked explicit.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Records the caller's choice so the Url setter will not override it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event CreateKeyFileCompleted As CreateKeyFileCompletedEventHandler
        
        Public Event ConfirmationCompleted As ConfirmationCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trialservice.example/webservices/CreateKeyFile", RequestNamespace:="http://trialservice.example/webservices/", ResponseNamespace:="http://trialservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateKeyFile(ByVal A() As String) As String()
            ' Invoke returns the response parts, and element 0 holds the string array. Faults are
            ' thrown as exceptions.
            Dim results() As Object = Me.Invoke("CreateKeyFile", New Object() {A})
            Return CType(results(0),String())
        End Function
        
        Public Function BeginCreateKeyFile(ByVal A() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start. Pass the returned IAsyncResult to EndCreateKeyFile to get the
            ' array.
            Return Me.BeginInvoke("CreateKeyFile", New Object() {A}, callback, asyncState)
        End Function
        
        Public Function EndCreateKeyFile(ByVal asyncResult As System.IAsyncResult) As String()
            ' Waits for the call begun by BeginCreateKeyFile and rethrows its error, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub CreateKeyFileAsync(ByVal A() As String)
            Me.CreateKeyFileAsync(A, Nothing)
        End Sub
        
        Public Overloads Sub CreateKeyFileAsync(ByVal A() As String, ByVal userState As Object)
            ' Lazy creation means the delegate exists only after the first asynchronous call.
            If (Me.CreateKeyFileOperationCompleted Is Nothing) Then
                Me.CreateKeyFileOperationCompleted = AddressOf Me.OnCreateKeyFileOperationCompleted
            End If
            ' Returns immediately, and completion is delivered to
            ' OnCreateKeyFileOperationCompleted.
            Me.InvokeAsync("CreateKeyFile", New Object() {A}, Me.CreateKeyFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateKeyFileOperationCompleted(ByVal arg As Object)
            ' Tests the event's implicit backing field. Without subscribers nothing is raised and
            ' the outcome is lost.
            If (Not (Me.CreateKeyFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation travel inside the args and are thrown only when a
                ' handler reads Result.
                RaiseEvent CreateKeyFileCompleted(Me, New CreateKeyFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trialservice.example/webservices/Confirmation", RequestNamespace:="http://trialservice.example/webservices/", ResponseNamespace:="http://trialservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Confirmation(ByVal ID As String)
            ' Nothing is returned, so success is simply the absence of an exception.
            Me.Invoke("Confirmation", New Object() {ID})
        End Sub
        
        Public Function BeginConfirmation(ByVal ID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Confirmation", New Object() {ID}, callback, asyncState)
        End Function
        
        Public Sub EndConfirmation(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub ConfirmationAsync(ByVal ID As String)
            Me.ConfirmationAsync(ID, Nothing)
        End Sub
        
        Public Overloads Sub ConfirmationAsync(ByVal ID As String, ByVal userState As Object)
            ' Same lazy caching as for CreateKeyFile.
            If (Me.ConfirmationOperationCompleted Is Nothing) Then
                Me.ConfirmationOperationCompleted = AddressOf Me.OnConfirmationOperationCompleted
            End If
            Me.InvokeAsync("Confirmation", New Object() {ID}, Me.ConfirmationOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfirmationOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConfirmationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No result exists, so the base AsyncCompletedEventArgs is enough.
                RaiseEvent ConfirmationCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call registered under userState, and its event then
        ''' reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only for host localhost, in any letter case, on port 1024 or higher. Port 8080
        ''' qualifies, but port 80 or another host does not.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException when the string is not an absolute URI.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateKeyFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response parts from the completed call, and element 0 is the string array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                ' Throws if the call errored or was cancelled, before results are read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for CreateKeyFileCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub CreateKeyFileCompletedEventHandler(ByVal sender As Object, ByVal e As CreateKeyFileCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for ConfirmationCompleted, which carries no result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub ConfirmationCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
End Namespace
