' Wraps the SOAP operation GetActivation, which sends eight strings to a remote endpoint and
' returns one string, either synchronously or through a completion event. The constructor takes
' the address from application settings and enables default Windows credentials for a localhost
' address on port 1024 or above. A private flag shared by the shadowed Url and
' UseDefaultCredentials properties lets a later change of address cancel only that automatic
' credential choice. Asynchronous results flow from InvokeAsync through
' OnGetActivationOperationCompleted into GetActivationCompletedEventArgs.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace local.briroza.net.ProductActivation
    
    ''' <summary>
    ''' Proxy class. SoapHttpClientProtocol does the serialization and HTTP transport, and the
    ''' binding attribute fixes the message namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="trx_activationV4Soap", [Namespace]:="http://www.briroza.net/svc")>  _
    Public Class trx_activationV4
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback passed to InvokeAsync, bound lazily on the first asynchronous request and
        ''' shared by all later ones.
        ''' </summary>
        Private GetActivationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the credential setting is the constructor's own localhost default; any
        ''' outside assignment makes it True.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = Global.TxtReaderXpress.My.MySettings.Default.TxtReaderXpress_local_briroza_net_ProductActivation_trx_activationV4
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote address leaves credentials untouched and marks them settled, so the Url
                ' setter will never change them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Clears default credentials only when leaving a localhost address on port 1024 or
                ' higher for one that is not, and only if nobody set them explicitly. Example:
                ' switching from localhost:5000 to a remote host disables them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Goes to the base property so the flag is not set, which keeps the automatic
                    ' state recognisable.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any outside assignment counts as explicit and stops the Url setter from changing
        ''' credentials afterwards.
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
        
        Public Event GetActivationCompleted As GetActivationCompletedEventHandler
        
        ''' <summary>
        ''' Blocking call: posts one wrapped, literal document message and returns the reply string.
        ''' Faults and transport errors are thrown from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.briroza.net/svc/GetActivation", RequestNamespace:="http://www.briroza.net/svc", ResponseNamespace:="http://www.briroza.net/svc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActivation(ByVal sKeys As String, ByVal AppName As String, ByVal AppVersion As String, ByVal InputUserName As String, ByVal inputUserPC As String, ByVal InputCountry As String, ByVal InputOS As String, ByVal snkey As String) As String
            ' Argument order must match the parameter list and the name must match this method,
            ' since the base class builds the message from this method's signature.
            Dim results() As Object = Me.Invoke("GetActivation", New Object() {sKeys, AppName, AppVersion, InputUserName, inputUserPC, InputCountry, InputOS, snkey})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses Nothing as user state, so overlapping calls through this overload are
        ''' indistinguishable in the completion event.
        ''' </summary>
        Public Overloads Sub GetActivationAsync(ByVal sKeys As String, ByVal AppName As String, ByVal AppVersion As String, ByVal InputUserName As String, ByVal inputUserPC As String, ByVal InputCountry As String, ByVal InputOS As String, ByVal snkey As String)
            Me.GetActivationAsync(sKeys, AppName, AppVersion, InputUserName, inputUserPC, InputCountry, InputOS, snkey, Nothing)
        End Sub
        
        Public Overloads Sub GetActivationAsync(ByVal sKeys As String, ByVal AppName As String, ByVal AppVersion As String, ByVal InputUserName As String, ByVal inputUserPC As String, ByVal InputCountry As String, ByVal InputOS As String, ByVal snkey As String, ByVal userState As Object)
            If (Me.GetActivationOperationCompleted Is Nothing) Then
                Me.GetActivationOperationCompleted = AddressOf Me.OnGetActivationOperationCompleted
            End If
            ' Does not wait. The outcome is later posted to OnGetActivationOperationCompleted,
            ' carrying userState for matching replies and for CancelAsync.
            Me.InvokeAsync("GetActivation", New Object() {sKeys, AppName, AppVersion, InputUserName, inputUserPC, InputCountry, InputOS, snkey}, Me.GetActivationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActivationOperationCompleted(ByVal arg As Object)
            ' GetActivationCompletedEvent is the event's hidden delegate field; without
            ' subscribers, no arguments are built.
            If (Not (Me.GetActivationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetActivationCompleted(Me, New GetActivationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes cancellation public for the pending call tagged with the given userState.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Local means host localhost (case ignored) and port 1024 or higher. Localhost on 5000
        ''' passes, localhost on 443 does not, and any other host does not.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' An address that is not absolute makes new Uri throw, and that exception escapes to
            ' the caller.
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
    Public Class GetActivationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the raw reply array; the error, cancelled flag and user state go to the base
        ''' class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed (a TargetInvocationException wrapping Error) or was
                ' cancelled (InvalidOperationException) instead of returning element 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
