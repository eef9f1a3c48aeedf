Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace local.briroza.net.ProductActivation
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetActivationCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivationCompletedEventArgs)
    
End Namespace
