Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace briroza

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="authserviceSoap", [Namespace]:="http://www.vendor-host.example/svc")> _
    Public Class authservice
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint address is read from the application's settings, not from the WSDL
            ' binding; setting Url after construction points the proxy at another server.
            Me.Url = Global.TxtReaderXpress.My.MySettings.Default.TxtReaderXpress_briroza_authservice
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor-host.example/svc/HelloWorld", RequestNamespace:="http://www.vendor-host.example/svc", ResponseNamespace:="http://www.vendor-host.example/svc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HelloWorld() As String
            ' Invoke builds a document/literal SOAP request named after the operation, posts it to
            ' Url, blocks until the reply comes and returns the deserialized results; New
            ' Object(-1) {} is a zero-length array, because HelloWorld sends no parameters. A SOAP
            ' fault surfaces as a SoapException, and a transport failure as a WebException.
            Dim results() As Object = Me.Invoke("HelloWorld", New Object(-1) {})
            ' results(0) is the operation's return value; any out parameters would follow it in
            ' the array.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor-host.example/svc/obtainTrialData", RequestNamespace:="http://www.vendor-host.example/svc", ResponseNamespace:="http://www.vendor-host.example/svc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function obtainTrialData(ByVal ds As System.Data.DataSet) As System.Data.DataSet
            ' The DataSet goes into the request body as XML, so the server receives its tables and
            ' rows and sends back a DataSet built the same way.
            Dim results() As Object = Me.Invoke("obtainTrialData", New Object() {ds})
            Return CType(results(0),System.Data.DataSet)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.vendor-host.example/svc/obtainActivationData", RequestNamespace:="http://www.vendor-host.example/svc", ResponseNamespace:="http://www.vendor-host.example/svc", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function obtainActivationData(ByVal ds As System.Data.DataSet) As System.Data.DataSet
            ' Same request shape as obtainTrialData; only the operation name and SOAPAction
            ' differ.
            Dim results() As Object = Me.Invoke("obtainActivationData", New Object() {ds})
            Return CType(results(0),System.Data.DataSet)
        End Function
    End Class
End Namespace
