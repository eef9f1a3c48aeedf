' Calls a remote SOAP activation operation over HTTP and returns its string answer, either by
' blocking or through a completion event. The constructor takes the endpoint from the
' application's settings. The Url and UseDefaultCredentials properties share a flag. That flag
' decides whether credentials enabled automatically for a local endpoint are switched off when the
' address moves elsewhere. Asynchronous calls go through one cached callback that wraps the raw
' results in GetActivationCompletedEventArgs and raises GetActivationCompleted.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace briroza.net.ProductActivation4
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="trx_activationV4Soap", [Namespace]:="http://www.vendor-host.example/svc")> _
    Public Class trx_activationV4
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first asynchronous call and reused by every later one.
        ''' </summary>
        Private GetActivationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor itself enabled default credentials for a local
        ''' endpoint. Any assignment through UseDefaultCredentials sets it to True.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowed Url runs its setter, so the credential check applies
            ' here as well.
            Me.Url = Global.TxtReaderXpress.My.MySettings.Default.TxtReaderXpress_briroza_net_ProductActivation4_trx_activationV4
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' This test reads MyBase.Url before the new value replaces it. Credentials are
                ' reset only when leaving a local endpoint for a non-local one, and only if the
                ' constructor rather than the caller enabled them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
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
                ' Once the caller decides, later Url changes never override that choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event GetActivationCompleted As GetActivationCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor-host.example/svc/GetActivation", RequestNamespace:="http://www.vendor-host.example/svc", ResponseNamespace:="http://www.vendor-host.example/svc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActivation(ByVal sKeys As String, ByVal AppName As String, ByVal AppVersion As String, ByVal InputUserName As String, ByVal inputUserPC As String, ByVal InputCountry As String, ByVal InputOS As String, ByVal snkey As String) As String
            ' The eight values are sent in this exact order as wrapped literal parameters. The
            ' first element of the returned array is the service's return value.
            Dim results() As Object = Me.Invoke("GetActivation", New Object() {sKeys, AppName, AppVersion, InputUserName, inputUserPC, InputCountry, InputOS, snkey})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetActivationAsync(ByVal sKeys As String, ByVal AppName As String, ByVal AppVersion As String, ByVal InputUserName As String, ByVal inputUserPC As String, ByVal InputCountry As String, ByVal InputOS As String, ByVal snkey As String)
            Me.GetActivationAsync(sKeys, AppName, AppVersion, InputUserName, inputUserPC, InputCountry, InputOS, snkey, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetActivationAsync(ByVal sKeys As String, ByVal AppName As String, ByVal AppVersion As String, ByVal InputUserName As String, ByVal inputUserPC As String, ByVal InputCountry As String, ByVal InputOS As String, ByVal snkey As String, ByVal userState As Object)
            ' Binding the callback lazily means no delegate is allocated until an asynchronous
            ' call is made.
            If (Me.GetActivationOperationCompleted Is Nothing) Then
                Me.GetActivationOperationCompleted = AddressOf Me.OnGetActivationOperationCompleted
            End If
            Me.InvokeAsync("GetActivation", New Object() {sKeys, AppName, AppVersion, InputUserName, inputUserPC, InputCountry, InputOS, snkey}, Me.GetActivationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetActivationOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the completion is dropped. The cast relies on InvokeAsync
            ' handing over InvokeCompletedEventArgs.
            If (Not (Me.GetActivationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetActivationCompleted(Me, New GetActivationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A non-empty string that is not an absolute URI makes the Uri constructor throw, so
            ' callers see that exception rather than False.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetActivationCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivationCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetActivationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, such as the completion handler above, builds
        ''' these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so results is indexed only after a
                ' successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
