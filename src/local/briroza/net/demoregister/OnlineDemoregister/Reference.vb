' Proxies the SOAP operation AddDomeRegister, passing twelve strings and getting back one string,
' through a blocking method or an asynchronous method with a completion event. On construction,
' the endpoint comes from application settings, and default Windows credentials are switched on if
' that endpoint is localhost on port 1024 or above. The shadowed Url and UseDefaultCredentials
' properties cooperate through a flag so that moving to another address reverses only that
' automatic choice, never one a caller made. Asynchronous replies travel from InvokeAsync to
' OnAddDomeRegisterOperationCompleted and on to handlers as AddDomeRegisterCompletedEventArgs.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace local.briroza.net.demoregister.OnlineDemoregister
    
    ''' <summary>
    ''' Client proxy; the base SoapHttpClientProtocol handles serialization and HTTP, and the
    ''' binding attribute names the message namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="trx_demoregisterV4Soap", [Namespace]:="http://www.briroza.net/svc/trx_demoregisterV4/")>  _
    Public Class trx_demoregisterV4
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion delegate for InvokeAsync, assigned on first asynchronous use and kept for the
        ''' proxy's lifetime.
        ''' </summary>
        Private AddDomeRegisterOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Distinguishes a caller's credential choice (True) from the constructor's automatic
        ''' localhost choice (False). Only the latter may be undone by the Url setter.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = Global.TxtReaderXpress.My.MySettings.Default.TxtReaderXpress_local_briroza_net_demoregister_OnlineDemoregister_trx_demoregisterV4
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Non-local endpoint: credentials keep the base default and are treated as fixed
                ' from now on.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Disables default credentials only if the current address is localhost on port
                ' 1024 or higher, the flag is still False, and the new address fails that test.
                ' Example: localhost:8080 to a remote server disables them, while localhost:8080
                ' to localhost:8081 does not.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Sets the base property directly; using the shadowed setter would flip the
                    ' flag to True.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment from outside, even False, marks the choice as explicit and locks it
        ''' against the Url setter.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event AddDomeRegisterCompleted As AddDomeRegisterCompletedEventHandler
        
        ''' <summary>
        ''' Synchronous call that sends one wrapped, literal document message. SOAP faults and
        ''' network errors come back as exceptions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.briroza.net/svc/trx_demoregisterV4/AddDomeRegister", RequestNamespace:="http://www.briroza.net/svc/trx_demoregisterV4/", ResponseNamespace:="http://www.briroza.net/svc/trx_demoregisterV4/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddDomeRegister(ByVal sKeys As String, ByVal InputUserName As String, ByVal inputUserPC As String, ByVal inputAppVersion As String, ByVal inputAppIsBuy As String, ByVal InputEmail As String, ByVal InputCountry As String, ByVal InputOS As String, ByVal inputLicenseKey As String, ByVal inputAppLicenseRegName As String, ByVal democounter As String, ByVal demoRegUsername As String) As String
            ' The base class builds the request from this method's signature, so the name string
            ' and the array order must match the declaration exactly.
            Dim results() As Object = Me.Invoke("AddDomeRegister", New Object() {sKeys, InputUserName, inputUserPC, inputAppVersion, inputAppIsBuy, InputEmail, InputCountry, InputOS, inputLicenseKey, inputAppLicenseRegName, democounter, demoRegUsername})
            ' The single return value sits at index 0.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state, so concurrent calls through this overload cannot be
        ''' told apart on completion.
        ''' </summary>
        Public Overloads Sub AddDomeRegisterAsync(ByVal sKeys As String, ByVal InputUserName As String, ByVal inputUserPC As String, ByVal inputAppVersion As String, ByVal inputAppIsBuy As String, ByVal InputEmail As String, ByVal InputCountry As String, ByVal InputOS As String, ByVal inputLicenseKey As String, ByVal inputAppLicenseRegName As String, ByVal democounter As String, ByVal demoRegUsername As String)
            Me.AddDomeRegisterAsync(sKeys, InputUserName, inputUserPC, inputAppVersion, inputAppIsBuy, InputEmail, InputCountry, InputOS, inputLicenseKey, inputAppLicenseRegName, democounter, demoRegUsername, Nothing)
        End Sub
        
        Public Overloads Sub AddDomeRegisterAsync(ByVal sKeys As String, ByVal InputUserName As String, ByVal inputUserPC As String, ByVal inputAppVersion As String, ByVal inputAppIsBuy As String, ByVal InputEmail As String, ByVal InputCountry As String, ByVal InputOS As String, ByVal inputLicenseKey As String, ByVal inputAppLicenseRegName As String, ByVal democounter As String, ByVal demoRegUsername As String, ByVal userState As Object)
            If (Me.AddDomeRegisterOperationCompleted Is Nothing) Then
                Me.AddDomeRegisterOperationCompleted = AddressOf Me.OnAddDomeRegisterOperationCompleted
            End If
            ' Queues the request and returns. The base class later posts the result to
            ' OnAddDomeRegisterOperationCompleted, passing userState along for matching and for
            ' CancelAsync.
            Me.InvokeAsync("AddDomeRegister", New Object() {sKeys, InputUserName, inputUserPC, inputAppVersion, inputAppIsBuy, InputEmail, InputCountry, InputOS, inputLicenseKey, inputAppLicenseRegName, democounter, demoRegUsername}, Me.AddDomeRegisterOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddDomeRegisterOperationCompleted(ByVal arg As Object)
            ' AddDomeRegisterCompletedEvent is the hidden field behind the event; when it is
            ' Nothing, no handler exists and the result is ignored.
            If (Not (Me.AddDomeRegisterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddDomeRegisterCompleted(Me, New AddDomeRegisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Exposes the base cancellation publicly for the call started with the same userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for host localhost, any letter case, on port 1024 or above. Localhost
        ''' on 1024 passes, while localhost on 1023 or any other host fails.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw, and the exception
            ' propagates to whoever set Url.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddDomeRegisterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the reply array; the error, cancellation and user state are held by the base
        ''' class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows before reading results: a TargetInvocationException wraps a failure,
                ' and InvalidOperationException reports a cancellation. Handlers should check
                ' Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
