' Stand-in for the online services that TxtReaderXpress calls and that can't be had here: the
' dictionary page (/dictionary?langpair=en|fr&q=word), the translate page (/translate_t?text=..&sl=..&tl=..)
' and, through LicenceService.vb, the licence web services (every POST with a SOAPAction header).
' The program reaches it as its HTTP proxy (http_proxy=http://127.0.0.1:8089), so any host is
' served; it listens on 127.0.0.1 only. Usage: WebServices.exe [port, default 8089] [folder]
' Answers are looked up in the program's own dictionaries under the folder (default: the current
' one): the codes are named by its "google lang.txt" (lines "French 'fr'"), and a pair en|fr reads
' eDictionaries\English-French\*.txt (UTF-16 lines word=translation), or English-French read
' backwards for fr|en. A word that no dictionary holds gets a page without a meaning.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Web

Public Module Program
    Private DataFolder As String

    Sub Main(args As String())
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8089)
        Start(port, If(args.Length > 1, args(1), Directory.GetCurrentDirectory()))
        Console.WriteLine("Listening on 127.0.0.1:" & port)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    ''' <summary>Starts serving on 127.0.0.1:port (0 picks a free port; see LocalEndpoint).</summary>
    Public Function Start(port As Integer, folder As String) As TcpListener
        DataFolder = folder
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim t As New Threading.Thread(Sub()
                                          Do
                                              Dim client = listener.AcceptTcpClient()
                                              Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client))
                                          Loop
                                      End Sub)
        t.IsBackground = True
        t.Start()
        Return listener
    End Function

    Private Sub Serve(client As TcpClient)
        Try
            Using client
                Dim stream = client.GetStream()
                ' Request line and headers end at the first empty line.
                Dim head As New List(Of Byte)
                Do Until head.Count >= 4 AndAlso head(head.Count - 1) = 10 AndAlso head(head.Count - 3) = 10
                    Dim b = stream.ReadByte()
                    If b < 0 Then Exit Sub
                    head.Add(CByte(b))
                Loop
                Dim lines = Encoding.ASCII.GetString(head.ToArray).Split(New String() {vbCrLf}, StringSplitOptions.None)
                Dim request = lines(0).Split(" "c)
                Dim headers As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each line In lines.Skip(1)
                    Dim i = line.IndexOf(":"c)
                    If i > 0 Then headers(line.Substring(0, i).Trim) = line.Substring(i + 1).Trim
                Next
                If headers.ContainsKey("Expect") AndAlso headers("Expect").ToLower.Contains("100-continue") Then
                    Dim go = Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue" & vbCrLf & vbCrLf)
                    stream.Write(go, 0, go.Length)
                End If
                Dim body(If(headers.ContainsKey("Content-Length"), CInt(headers("Content-Length")), 0) - 1) As Byte
                Dim read = 0
                Do While read < body.Length
                    Dim n = stream.Read(body, read, body.Length - read)
                    If n <= 0 Then Exit Do
                    read += n
                Loop

                Dim status As Integer = 200
                Dim contentType = "text/html; charset=utf-8"
                Dim answer As String
                If request(0) = "POST" AndAlso headers.ContainsKey("SOAPAction") Then
                    answer = LicenceService.Answer(request(1), headers("SOAPAction"), Encoding.UTF8.GetString(body), status)
                    If answer Is Nothing Then
                        status = 400
                        answer = ""
                    End If
                    contentType = "text/xml; charset=utf-8"
                Else
                    answer = Page(request(1), status)
                End If
                Dim content = Encoding.UTF8.GetBytes(answer)
                Dim reply = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & " " & CType(status, HttpStatusCode).ToString & vbCrLf &
                    "Content-Type: " & contentType & vbCrLf & "Content-Length: " & content.Length & vbCrLf &
                    "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(reply, 0, reply.Length)
                stream.Write(content, 0, content.Length)
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>The dictionary or translate page for a request target (absolute or relative URL).</summary>
    Public Function Page(target As String, ByRef status As Integer) As String
        Dim url As New Uri(New Uri("http://localhost/"), target)
        Dim query = HttpUtility.ParseQueryString(url.Query)
        Select Case url.AbsolutePath.ToLower
            Case "/dictionary"
                Dim word = If(query("q"), "")
                Dim pair = If(query("langpair"), "").Split("|"c)
                Dim meaning = Lookup(word, pair(0), pair(pair.Length - 1))
                Dim html As New StringBuilder("<html><head>" & vbLf)
                If meaning.Length > 0 Then
                    html.Append("<meta name=""description"" content=""" & HttpUtility.HtmlAttributeEncode(word & " : " & meaning) & """>" & vbLf)
                End If
                html.Append("</head><body>" & HttpUtility.HtmlEncode(meaning) & "</body></html>")
                Return html.ToString
            Case "/translate_t"
                Dim translation = Translate(If(query("text"), ""), If(query("sl"), ""), If(query("tl"), ""))
                Return "<html><body>" & vbLf & "<textarea name=utrans>" & HttpUtility.HtmlEncode(translation) & "</textarea>" & vbLf & "</body></html>"
        End Select
        status = 404
        Return "<html><body>Not found</body></html>"
    End Function

    ''' <summary>The whole text's meaning, else each word's (unknown words kept); "" when none is known.</summary>
    Public Function Translate(text As String, fromCode As String, toCode As String) As String
        Dim whole = Lookup(text, fromCode, toCode)
        If whole.Length > 0 Then Return whole
        Dim found = False
        Dim result = Regex.Replace(text, "[\w']+", Function(m)
                                                      Dim meaning = Lookup(m.Value, fromCode, toCode)
                                                      If meaning.Length = 0 Then Return m.Value
                                                      found = True
                                                      Return meaning
                                                  End Function)
        Return If(found, result, "")
    End Function

    ''' <summary>A word's meaning for a language pair, from the dictionary of that pair or the reverse one.</summary>
    Public Function Lookup(word As String, fromCode As String, toCode As String) As String
        Dim names As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim langFile = Path.Combine(DataFolder, "google lang.txt")
        If File.Exists(langFile) Then
            For Each line In File.ReadAllLines(langFile, Encoding.Default)
                Dim parts = line.Split("'"c)
                If parts.Length > 1 Then names(parts(1).Trim) = parts(0).Trim
            Next
        End If
        word = word.Trim
        If word.Length = 0 OrElse Not names.ContainsKey(fromCode) OrElse Not names.ContainsKey(toCode) Then Return ""
        For Each entry In Entries(names(fromCode) & "-" & names(toCode))
            If String.Equals(entry.Key, word, StringComparison.OrdinalIgnoreCase) Then Return entry.Value
        Next
        For Each entry In Entries(names(toCode) & "-" & names(fromCode))
            If String.Equals(entry.Value, word, StringComparison.OrdinalIgnoreCase) Then Return entry.Key
        Next
        Return ""
    End Function

    Private Function Entries(name As String) As List(Of KeyValuePair(Of String, String))
        Dim list As New List(Of KeyValuePair(Of String, String))
        Dim folder = Path.Combine(DataFolder, "eDictionaries", name)
        If Not Directory.Exists(folder) Then Return list
        For Each dictionaryFile In Directory.GetFiles(folder, "*.txt")
            For Each line In File.ReadAllLines(dictionaryFile, Encoding.Unicode)
                Dim i = line.IndexOf("="c)
                If i > 0 Then list.Add(New KeyValuePair(Of String, String)(line.Substring(0, i).Trim, line.Substring(i + 1).Trim))
            Next
        Next
        Return list
    End Function
End Module
