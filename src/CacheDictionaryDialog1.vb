Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web

''' <summary>
''' Looks each word of DicArray up online, from TranslateFrom to TranslateTo, and saves the answers
''' as a local dictionary that Form1 reads back: StartupPath\eDictionaries\name\name.txt, UTF-16
''' lines "word=translation". Words without an answer are left out.
''' </summary>
Public Class CacheDictionaryDialog1

    Private TheWords As New ArrayList
    Private TheFrom As String = ""
    Private TheTo As String = ""
    Private UseTranslate As Boolean = False
    Private StopNow As Boolean = False

    ''' <summary>
    ''' The display language. Another language than english takes its captions from its table in
    ''' localization.xml (B1 to B10, the columns ComputeLocalizationDefault fills from this dialog).
    ''' </summary>
    Public WriteOnly Property SetLanguage() As String
        Set(ByVal value As String)
            Try
                If value = "english" Then Exit Property
                Dim ds As New DataSet
                ds.ReadXml(Application.StartupPath & "\localization.xml")
                Dim row As DataRow = ds.Tables(value).Rows(0)
                Me.Text = row("B1").ToString
                Label1.Text = row("B2").ToString
                GroupBox2.Text = row("B3").ToString
                GroupBox1.Text = row("B4").ToString
                GroupBox3.Text = row("B5").ToString
                GroupBox4.Text = row("B6").ToString
                Button1.Text = row("B7").ToString
                Button2.Text = row("B8").ToString
                OK_Button.Text = row("B9").ToString
                Cancel_Button.Text = row("B10").ToString
            Catch ex As Exception

            End Try
        End Set
    End Property
    Public WriteOnly Property DicArray() As ArrayList
        Set(ByVal value As ArrayList)
            TheWords = value
        End Set
    End Property
    Public WriteOnly Property TranslateFrom() As String
        Set(ByVal value As String)
            TheFrom = value
        End Set
    End Property
    Public WriteOnly Property TranslateTo() As String
        Set(ByVal value As String)
            TheTo = value
        End Set
    End Property
    Public WriteOnly Property CacheDictionaryNameFrom() As String
        Set(ByVal value As String)
            Label2.Text = value
            TextBox1.Text = Label2.Text & "-" & Label3.Text
        End Set
    End Property
    Public WriteOnly Property CacheDictionaryNameTo() As String
        Set(ByVal value As String)
            Label3.Text = value
            TextBox1.Text = Label2.Text & "-" & Label3.Text
        End Set
    End Property
    ''' <summary>
    ''' True asks the translate page, False the dictionary page of the language pair.
    ''' </summary>
    Public WriteOnly Property GoogleTranslateTrue() As Boolean
        Set(ByVal value As Boolean)
            UseTranslate = value
        End Set
    End Property

    ''' <summary>
    ''' The online answer for one word, "" when there is none.
    ''' </summary>
    Public Function LookUpOnline(ByVal word As String) As String
        Dim uri As New StringBuilder
        If UseTranslate Then
            uri.Append("http://translate.google.com.my/translate_t?hl=en&ie=UTF-8&text=")
            uri.Append(HttpUtility.UrlEncode(word)).Append("&sl=").Append(TheFrom).Append("&tl=").Append(TheTo)
        Else
            uri.Append("http://www.google.com/dictionary?aq=f&langpair=").Append(TheFrom).Append("|").Append(TheTo)
            uri.Append("&q=").Append(HttpUtility.UrlEncode(word)).Append("&hl=en")
        End If
        Dim request As WebRequest = WebRequest.Create(uri.ToString)
        request.Credentials = CredentialCache.DefaultCredentials
        Dim response As WebResponse = request.GetResponse()
        Dim reader As New StreamReader(response.GetResponseStream(), Encoding.UTF8)
        Dim html As String = reader.ReadToEnd()
        reader.Close()
        response.Close()
        ' The translate page holds the answer in the utrans text area, the dictionary page in the
        ' description as "word : meaning".
        Dim found As Match
        If UseTranslate Then
            found = Regex.Match(html, "<textarea name=utrans[^>]*>([^<]*)</textarea>", RegexOptions.IgnoreCase)
        Else
            found = Regex.Match(html, "<meta name=""description"" content=""[^""]*? : ([^""]*)""", RegexOptions.IgnoreCase)
        End If
        Return HttpUtility.HtmlDecode(found.Groups(1).Value).Trim
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ListBox1.Items.Clear()
        ProgressBar1.Maximum = Math.Max(TheWords.Count, 1)
        ProgressBar1.Value = 0
        StopNow = False
        Button1.Enabled = False
        Button2.Enabled = True
        For Each word In TheWords
            ' DoEvents keeps the dialog responsive, so Stop and Cancel are read between words.
            Application.DoEvents()
            If StopNow Or IsDisposed Then Exit For
            Try
                Dim meaning As String = LookUpOnline(word.ToString)
                If meaning.Length > 0 Then
                    ListBox1.Items.Add(word.ToString & "=" & meaning)
                    ListBox1.TopIndex = ListBox1.Items.Count - 1
                End If
            Catch ex As Exception
                ' A word the service fails on is skipped; the others are still asked for.
            End Try
            ProgressBar1.Value += 1
        Next
        If IsDisposed Then Exit Sub
        Button1.Enabled = True
        Button2.Enabled = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        StopNow = True
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim name As String = TextBox1.Text.Trim
        If ListBox1.Items.Count = 0 Or name.Length = 0 Then
            MsgBox("Nothing to save yet: press Start first.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Try
            StopNow = True
            Dim folder As String = Application.StartupPath & "\eDictionaries\" & name
            Directory.CreateDirectory(folder)
            File.WriteAllLines(folder & "\" & name & ".txt", ListBox1.Items.Cast(Of String)(), Encoding.Unicode)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        StopNow = True
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
