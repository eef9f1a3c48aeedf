' Stand-in for the licence web services (authservice, trx_activationV4, trx_demoregisterV4),
' which can't be had here. It always refuses: no trial, no activation, no demo registration.
' Only HelloWorld, the program's check that the service is reachable, answers "Hello World",
' so that the program goes on to ask and shows the refusal it is given.
Imports System.Data
Imports System.Net
Imports System.Text
Imports System.Xml

Public Module LicenceService

    ' Returns the SOAP response envelope for a licence-service request (any SOAP POST), or Nothing if the request is not one.
    Public Function Answer(url As String, soapAction As String, body As String, ByRef status As Integer) As String
        Dim doc As New XmlDocument()
        Try
            doc.LoadXml(body)
        Catch ex As XmlException
            Return Nothing
        End Try
        Dim soapBody As XmlNode = doc.SelectSingleNode("/*[local-name()='Envelope']/*[local-name()='Body']")
        Dim request As XmlElement = If(soapBody Is Nothing, Nothing, soapBody.SelectSingleNode("*"))
        If request Is Nothing Then
            Return Nothing
        End If
        Dim op As String = request.LocalName
        Dim result As String
        status = 200
        Select Case op
            Case "HelloWorld"
                result = Escape("Hello World")
            Case "obtainTrialData"
                result = TrialRefusal(request)
            Case "obtainActivationData"
                result = ActivationRefusal(request)
            Case "GetActivation", "AddDomeRegister"
                ' The activation form's and demo registration's word for a key that is not valid.
                result = "error"
            Case Else
                status = 500
                Return Envelope(doc, "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>" & _
                                Escape("The licence service refuses " & op & ".") & "</faultstring></soap:Fault>")
        End Select
        Return Envelope(doc, String.Format("<{0}Response xmlns=""{1}""><{0}Result>{2}</{0}Result></{0}Response>", op, request.NamespaceURI, result))
    End Function

    ' A trial that has expired before it began: 0 of 0 uses.
    Private Function TrialRefusal(request As XmlElement) As String
        Dim dt As DataTable = Table("server", "_auth", "_expired", "_counter", "_counter_max", "_startdate")
        dt.Rows.Add(Value(request, "_auth"), "true", "0", "0", Value(ClientData(request), "_startdate"))
        Return DataSetXml(dt.DataSet, request.NamespaceURI)
    End Function

    ' An activation answer that says the key is not activated.
    Private Function ActivationRefusal(request As XmlElement) As String
        Dim server As DataTable = Table("server", "_auth", "_activated", "_message")
        server.Rows.Add(Value(request, "_auth"), "false", "The licence service refused this key.")
        Dim data As DataTable = Table("data", "_auth", "_server")
        data.Rows.Add(Value(request, "_auth"), WebUtility.UrlEncode(Convert.ToBase64String(Encoding.UTF8.GetBytes(server.DataSet.GetXml()))))
        Return DataSetXml(data.DataSet, request.NamespaceURI)
    End Function

    ' The client's own data set, sent URL-encoded Base64 in the _client field.
    Private Function ClientData(request As XmlElement) As XmlNode
        Dim client As New XmlDocument()
        Try
            client.LoadXml(Encoding.UTF8.GetString(Convert.FromBase64String(WebUtility.UrlDecode(Value(request, "_client")))))
        Catch ex As Exception
        End Try
        Return client
    End Function

    Private Function Value(node As XmlNode, name As String) As String
        Dim found As XmlNode = node.SelectSingleNode(".//*[local-name()='" & name & "']")
        Return If(found Is Nothing, "", found.InnerText)
    End Function

    Private Function Table(name As String, ParamArray columns() As String) As DataTable
        Dim ds As New DataSet()
        Dim dt As DataTable = ds.Tables.Add(name)
        For Each column As String In columns
            dt.Columns.Add(column, GetType(String))
        Next
        Return dt
    End Function

    ' A data set as a web service returns it: its schema, then its rows as a diffgram.
    ' Its rows are written in no namespace, inside a result in the service's namespace.
    Private Function DataSetXml(ds As DataSet, ns As String) As String
        Dim sb As New StringBuilder()
        Using w As XmlWriter = XmlWriter.Create(sb)
            w.WriteStartElement("ds", ns)
            ds.WriteXmlSchema(w)
            ds.WriteXml(w, XmlWriteMode.DiffGram)
            w.WriteEndElement()
        End Using
        Dim doc As New XmlDocument()
        doc.LoadXml(sb.ToString())
        Return doc.DocumentElement.InnerXml
    End Function

    Private Function Envelope(request As XmlDocument, content As String) As String
        Return String.Format("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""{0}""><soap:Body>{1}</soap:Body></soap:Envelope>", _
                             request.DocumentElement.NamespaceURI, content)
    End Function

    Private Function Escape(text As String) As String
        Return System.Security.SecurityElement.Escape(text)
    End Function

End Module
