' Client proxy for a SOAP trial-activation service. It sends CreateKeyFile requests (string array
' in, string array out) and Confirmation requests (an ID in, nothing out) to an endpoint read from
' application settings. Each operation can be called synchronously, through a Begin/End pair, or
' through an Async method whose completion goes through a cached callback to a public event. Url
' and UseDefaultCredentials share a flag that records whether the caller chose the credentials.
' Default credentials turned on for a localhost endpoint are therefore turned off again when the
' URL moves elsewhere.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace host_rennerix_Register
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TrialActivationWSSoap", [Namespace]:="http://trialservice.example/webservices/")>  _
    Public Class TrialActivationWS
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync. It is created on the first CreateKeyFileAsync
        ''' call and reused afterwards.
        ''' </summary>
        Private CreateKeyFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConfirmationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials through the shadowing property, or when
        ''' the starting endpoint is not local. Only while it is False does a later Url change reset
        ''' the base credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigned through the shadowing Url setter, which changes credentials only when
            ' moving from a local endpoint to a non-local one.
            Me.Url = My.MySettings.Default.Progman_host_rennerix_Register_TrialActivationWS
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The shadowing setter here marks credentials as explicit, so the flag must be
                ' cleared on the next line. Otherwise a later move to a remote Url would keep
                ' sending default credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting endpoint counts as an explicit choice, so later Url changes
                ' never alter the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' For example, the constructor picked a localhost endpoint on port 8080 and turned
                ' default credentials on implicitly. Setting a remote URL then turns them off, but
                ' a caller who set UseDefaultCredentials keeps that choice.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit-set flag stays False.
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
                ' Any assignment here, even of the current value, marks the setting as the
                ' caller's and stops the Url setter from changing it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event CreateKeyFileCompleted As CreateKeyFileCompletedEventHandler
        
        Public Event ConfirmationCompleted As ConfirmationCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trialservice.example/webservices/CreateKeyFile", RequestNamespace:="http://trialservice.example/webservices/", ResponseNamespace:="http://trialservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateKeyFile(ByVal A() As String) As String()
            ' Invoke serializes the wrapped request and returns the response parts, where element
            ' 0 is the returned string array. SOAP faults surface as exceptions from Invoke.
            Dim results() As Object = Me.Invoke("CreateKeyFile", New Object() {A})
            Return CType(results(0),String())
        End Function
        
        ''' <summary>
        ''' Starts the call without blocking. EndCreateKeyFile must later be given the returned
        ''' IAsyncResult to collect the array or the error.
        ''' </summary>
        Public Function BeginCreateKeyFile(ByVal A() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateKeyFile", New Object() {A}, callback, asyncState)
        End Function
        
        Public Function EndCreateKeyFile(ByVal asyncResult As System.IAsyncResult) As String()
            ' Blocks until the call finishes and rethrows any failure from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub CreateKeyFileAsync(ByVal A() As String)
            Me.CreateKeyFileAsync(A, Nothing)
        End Sub
        
        Public Overloads Sub CreateKeyFileAsync(ByVal A() As String, ByVal userState As Object)
            ' The delegate is built once, so repeated calls share one completion handler.
            If (Me.CreateKeyFileOperationCompleted Is Nothing) Then
                Me.CreateKeyFileOperationCompleted = AddressOf Me.OnCreateKeyFileOperationCompleted
            End If
            ' Returns at once. On completion OnCreateKeyFileOperationCompleted receives an
            ' InvokeCompletedEventArgs holding results, error, cancellation flag and user state.
            Me.InvokeAsync("CreateKeyFile", New Object() {A}, Me.CreateKeyFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateKeyFileOperationCompleted(ByVal arg As Object)
            ' CreateKeyFileCompletedEvent is the event's implicit backing field. With no handler
            ' attached, the outcome is dropped silently.
            If (Not (Me.CreateKeyFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call still raises the event, and its error only surfaces
                ' when a handler reads Result.
                RaiseEvent CreateKeyFileCompleted(Me, New CreateKeyFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trialservice.example/webservices/Confirmation", RequestNamespace:="http://trialservice.example/webservices/", ResponseNamespace:="http://trialservice.example/webservices/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Confirmation(ByVal ID As String)
            ' The response carries no value, so only faults or transport errors reach the caller,
            ' as exceptions.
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
            ' Built lazily and cached, like the CreateKeyFile callback.
            If (Me.ConfirmationOperationCompleted Is Nothing) Then
                Me.ConfirmationOperationCompleted = AddressOf Me.OnConfirmationOperationCompleted
            End If
            Me.InvokeAsync("Confirmation", New Object() {ID}, Me.ConfirmationOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfirmationOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConfirmationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Confirmation has no result, so plain AsyncCompletedEventArgs carries only error,
                ' cancellation flag and user state.
                RaiseEvent ConfirmationCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels a pending InvokeAsync call started with the same userState, and its completion
        ''' event then reports Cancelled.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for a URI whose host is localhost, compared ignoring case, on port
        ''' 1024 or above. Localhost on port 8080 gives True, while localhost on default port 80, or
        ''' any other host, gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' New Uri throws UriFormatException for a relative or malformed string, so an invalid
            ' URL fails here, also from the Url setter.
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
        ''' Raw response parts from InvokeCompletedEventArgs, where element 0 is the CreateKeyFile
        ''' string array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                ' Throws when the call failed or was cancelled, so Result never yields a value
                ' from an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature for CreateKeyFileCompleted handlers, which receive the proxy as sender.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub CreateKeyFileCompletedEventHandler(ByVal sender As Object, ByVal e As CreateKeyFileCompletedEventArgs)
    
    ''' <summary>
    ''' Confirmation handlers get AsyncCompletedEventArgs because the operation returns nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.2053.0")>  _
    Public Delegate Sub ConfirmationCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
    
End Namespace
