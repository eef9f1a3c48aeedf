' Manages the form's word lists and lookups. It fills the dictionary menu from the folders under
' the startup path, loads the chosen folder's text files into the shared DicDatabase list and the
' word list box, and keeps the word box, the prediction and guess lists and the result box in step
' through TextChanged and SelectedIndexChanged handlers. Lookups build Google dictionary or
' translate query URLs from the selected word and the language combo boxes. They then open the URL
' in a browser tab or WebBrowser1, or fetch the page on the UI thread and scrape it with regular
' expressions into ToolStripTextBox1Result. Text-to-speech, speech control panel launchers and a
' speech recognition engine built from the loaded words use the same state. LoadEnglishWordList
' has to run before the dictionary actions, and most handlers swallow exceptions without a
' message.
Imports System
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Linq
Imports System.Xml.XPath
Imports System.Net
Imports System.Web
Imports System.Text
Imports System.Web.HttpUtility
Imports System.Threading.Thread
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Speech
Imports System.Speech.Synthesis
Imports System.Speech.Recognition
Imports System.Collections.Generic
Imports System.Text.RegularExpressions
Imports System.Media

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows how many characters were added since the previous tick, and the label reads that count
    ''' as per minute. A counter of 0 means there is no baseline yet, so the first tick on a rich
    ''' text tab only records the length. Example: a length of 120 on one tick and 180 on the next
    ''' shows "60char/min", and deleting text gives a negative count. With an empty box the counter
    ''' stays 0, so every tick only sets the baseline again.
    ''' </summary>
    Private Sub Timer1TypingSpeed_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1TypingSpeed.Tick
        Try
            ' The tab page is taken from the control's children by the selected index. With no tab
            ' selected, the index is -1 and this throws, and the empty catch hides it.
            Dim tb As TabPage = CType(TabControl1.Controls(TabControl1.SelectedIndex), TabPage)
            Select Case tb.Tag
                Case "rtf"
                    ' A rich text tab is expected to hold its RichTextBox as its first child
                    ' control.
                    Dim rT As RichTextBox = CType(tb.Controls(0), RichTextBox)
                    If TypingSpeedCounter = 0 Then
                        TypingSpeedCounter = rT.TextLength
                    Else
                        ToolStripLabel7StatueText.Text = (rT.TextLength - TypingSpeedCounter) & "char/min"
                        TypingSpeedCounter = rT.TextLength
                    End If
                Case Else
                    ' On any other kind of tab the baseline is cleared, so coming back to a rich
                    ' text tab starts a new count instead of comparing against an old length.
                    TypingSpeedCounter = 0
                    ToolStripLabel7StatueText.Text = ""
            End Select
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Opens the cache dialog with the loaded words, the two Google language codes and the display
    ''' names of the two chosen languages. An empty word list box is taken to mean that no
    ''' dictionary is loaded.
    ''' </summary>
    Private Sub ToolStripMenuItem10CacheDictionary_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem10CacheDictionary.Click
        Try
            If ListBox1EnglishWord.Items.Count <= 0 Then
                MsgBox("Please select a dictionary.", vbQuestion, "Nothing todo?")
                Exit Sub
            End If
            Dim TranslateFrom As String = GoogleGetCodeID(ToolStripComboBox2GoogleTransFrom.SelectedIndex)
            Dim TranslateTo As String = GoogleGetCodeID(ToolStripComboBox2GoogleTransTo.SelectedIndex)
            ' The display names are read before the code check. If either combo box has no
            ' selection, Items(-1) throws here, and the catch ends the click with no message.
            Dim CacheNameFrom As String = ToolStripComboBox2GoogleTransFrom.Items(ToolStripComboBox2GoogleTransFrom.SelectedIndex).ToString
            Dim CacheNameTo As String = ToolStripComboBox2GoogleTransTo.Items(ToolStripComboBox2GoogleTransTo.SelectedIndex).ToString
            If TranslateFrom.Length <= 0 Then
                MsgBox("Please select translate from ?.", vbQuestion, "Tranlate from which language?")
                Exit Sub
            End If
            Dim cf As New CacheDictionaryDialog1
            cf.SetLanguage = GetRegionSelectedID()
            cf.DicArray = DicDatabase
            cf.TranslateFrom = TranslateFrom
            cf.TranslateTo = TranslateTo
            cf.CacheDictionaryNameFrom = CacheNameFrom
            cf.CacheDictionaryNameTo = CacheNameTo
            cf.GoogleTranslateTrue = True
            cf.Show()
        Catch ex As Exception

        End Try

    End Sub
    
    ''' <summary>
    ''' Setting the text raises TextChanged, which already runs WordsListClicked. The explicit call
    ''' also refreshes the lists when the clipboard text is the same as the current text and no
    ''' change event fires.
    ''' </summary>
    Private Sub ToolStripButton9TextDictPast_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton9TextDictPast.Click
        Try
            TextBox1MouseKey.Text = My.Computer.Clipboard.GetText
            WordsListClicked()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists the dictionaries (the folders under StartupPath\dictionaries) in ToolStripDictionaries
    ''' and chooses English, which loads the English word list; the update item loads it again.
    ''' </summary>
    Sub LoadEnglishWordList() Handles UpdatedEnglishWordListToolStripMenuItem.Click
        Try
            ' Clearing the items also resets the selection. Choosing English afterwards is then a
            ' real change, so SelectedIndexChanged fires and the words reload each time this runs.
            ToolStripDictionaries.Items.Clear()
            ' Each subfolder name is one dictionary. If the dictionaries folder is missing, this
            ' throws and the menu stays empty.
            For Each folder As String In Directory.GetDirectories(Application.StartupPath & "\dictionaries")
                ToolStripDictionaries.Items.Add(Path.GetFileName(folder))
            Next
            ' IndexOf returns -1 when no folder is named exactly "English", and then no dictionary
            ' is selected or loaded.
            ToolStripDictionaries.SelectedIndex = ToolStripDictionaries.Items.IndexOf("English")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the chosen dictionary's words (its *.txt files, one word a line, in the encoding
    ''' chosen in its menu) into DicDatabase and the word list box.
    ''' </summary>
    Private Sub ToolStripDictionaries_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripDictionaries.SelectedIndexChanged
        Try
            ' The first encoding entry means the system default. Any other index is looked up in
            ' EncodingArray, and the code page number found there is converted to an Integer.
            Dim enc As Encoding = Encoding.Default
            If ComboBox1Encoding.SelectedIndex > 0 Then enc = Encoding.GetEncoding(CInt(EncodingArray(ComboBox1Encoding.SelectedIndex)))
            ' The word store is replaced, not cleared. If reading fails after this point,
            ' DicDatabase can be empty or partial while the list box still shows the earlier
            ' words.
            DicDatabase = New ArrayList
            ' The folder is named by the menu's current text. Its .txt files are read in the order
            ' GetFiles returns them, and their words are concatenated.
            For Each file As String In Directory.GetFiles(Application.StartupPath & "\dictionaries\" & ToolStripDictionaries.Text, "*.txt")
                Dim reader As New StreamReader(file, enc)
                Do While reader.Peek >= 0
                    ' Lines are trimmed, and blank lines are skipped. Duplicate words across files
                    ' or lines are kept.
                    Dim word As String = reader.ReadLine.Trim
                    If word.Length > 0 Then DicDatabase.Add(word)
                Loop
                reader.Close()
            Next
            ListBox1EnglishWord.Items.Clear()
            ListBox1EnglishWord.Items.AddRange(DicDatabase.ToArray)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Selects the first list word that starts with the word box's text and refreshes the
    ''' prediction and guess lists for it.
    ''' </summary>
    Sub WordsListClicked() Handles TextBox1MouseKey.TextChanged
        ' FindString does a case-insensitive prefix search from the top of the list. Typing "app"
        ' selects the first item that begins with "app", such as "apple", and that selection
        ' raises SelectedIndexChanged, which shows its meaning. When nothing matches, the earlier
        ' selection stays.
        Dim i As Integer = ListBox1EnglishWord.FindString(TextBox1MouseKey.Text)
        If i <> ListBox.NoMatches Then ListBox1EnglishWord.SelectedIndex = i
        ListboxWordPrediction(TextBox1MouseKey.Text)
        ListboxWordGuess(TextBox1MouseKey.Text)
    End Sub

    ''' <summary>
    ''' A clicked list word goes to the word box.
    ''' </summary>
    Private Sub ListBoxWord_Click(sender As Object, e As EventArgs) Handles ListBox1EnglishWord.Click, ListBox1WordPrediction.Click
        ' Putting the clicked word in the word box raises TextChanged, so WordsListClicked moves
        ' the English list to that word and rebuilds the prediction and guess lists for it.
        TextBox1MouseKey.Text = CType(sender, ListBox).Text
    End Sub

    ''' <summary>
    ''' The chosen list word's meaning in the chosen dictionary shows in the result box.
    ''' </summary>
    Private Sub ListBoxWord_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1EnglishWord.SelectedIndexChanged, ListBox1WordPrediction.SelectedIndexChanged, ListBox1GuessWords.SelectedIndexChanged
        ' All three lists share this handler. The sender's Text is its selected item, and its
        ' meaning replaces the whole result box.
        ToolStripTextBox1Result.Text = RichAutoCompleteMeaning(CType(sender, ListBox).Text)
    End Sub


    Private Sub ToolStripButton27_Click_1(sender As System.Object, e As System.EventArgs)
        Try
            ' Passes the result box's text to TypeWhileSpeech2 with the same 100 and 0 arguments
            ' that the read-selected-text item uses for list words.
            TypeWhileSpeech2(ToolStripTextBox1Result.Text, 100, 0)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(sender As System.Object, e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        Try
            ' Nothing is spoken while the main tool strip is disabled.
            If ToolStrip1.Enabled = False Then Exit Sub
            Dim readWords As String = ToolStripTextBox1Result.Text

            ' The voice name is taken from spDotNetTTs at the same index as the voice combo box,
            ' so the two have to stay in the same order.
            spDotNet3.SelectVoice(spDotNetTTs(TTS2ToolStripComboBox2.SelectedIndex).ToString)
            spDotNet3.Volume = "100"
            ' The rate comes from the label's text and is converted to an Integer.
            ' SpeechSynthesizer accepts only -10 to 10, so a value outside that range throws and
            ' sends control to the catch below.
            spDotNet3.Rate = speedToolStripLabel9.Text
            ' SpeakAsync returns at once, so the sentence box is filled while speech is still
            ' playing.
            spDotNet3.SpeakAsync(readWords)
            RichTextBox1Sentence.Text = readWords
        Catch ex As Exception
            ' On any failure the synthesizer is replaced by a new one. The chosen voice, rate and
            ' volume are lost, and nothing is spoken on that click. The old one is disposed.
            Try
                If spDotNet3 IsNot Nothing Then spDotNet3.Dispose()
                spDotNet3 = New System.Speech.Synthesis.SpeechSynthesizer
            Catch ex2 As Exception

            End Try

        End Try
    End Sub
    ''' <summary>
    ''' TabControl4's tab index chooses the list: 0 for English words, 1 for predictions, 2 for
    ''' guesses. With no item selected in that list, Items(-1) throws and nothing is read.
    ''' </summary>
    Private Sub ReadSelectedTextToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReadSelectedTextToolStripMenuItem.Click
        Try

            If TabControl4.SelectedIndex = 0 Then
                TypeWhileSpeech2(ListBox1EnglishWord.Items.Item(ListBox1EnglishWord.SelectedIndex).ToString, 100, 0)
            End If
            If TabControl4.SelectedIndex = 1 Then
                TypeWhileSpeech2(ListBox1WordPrediction.Items.Item(ListBox1WordPrediction.SelectedIndex).ToString, 100, 0)
            End If
            If TabControl4.SelectedIndex = 2 Then
                TypeWhileSpeech2(ListBox1GuessWords.Items.Item(ListBox1GuessWords.SelectedIndex).ToString, 100, 0)
            End If
        Catch ex As Exception

        End Try

    End Sub
  
    Private Sub CopySelectedTextToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopySelectedTextToolStripMenuItem.Click
        Try
            If TabControl4.SelectedIndex = 0 Then

                Dim words As String = ListBox1EnglishWord.Items.Item(ListBox1EnglishWord.SelectedIndex).ToString
                ' The copied text starts with a space, so pasting it right after existing text
                ' leaves a gap before the word. The same rule holds for all three lists.
                My.Computer.Clipboard.SetText(" " & words, TextDataFormat.UnicodeText)
            End If
            If TabControl4.SelectedIndex = 1 Then
                Dim words As String = ListBox1WordPrediction.Items.Item(ListBox1WordPrediction.SelectedIndex).ToString()

                My.Computer.Clipboard.SetText(" " & words, TextDataFormat.UnicodeText)
            End If
            If TabControl4.SelectedIndex = 2 Then
                Dim words As String = ListBox1GuessWords.Items.Item(ListBox1GuessWords.SelectedIndex).ToString
                My.Computer.Clipboard.SetText(" " & words, TextDataFormat.UnicodeText)
            End If
        Catch ex As Exception

        End Try
    End Sub
    
    Private Sub ToolStripMenuItem11_Click(sender As System.Object, e As System.EventArgs)
        Try

            ' Translate mode shows the translate button and the from and to combo boxes, and hides
            ' the dictionary language box. The dictionary mode handler below sets the exact
            ' opposite.
            ToolStripDropDownButton11GoogleTranslate.Visible = True
            ToolStripComboBox2GoogleDictionaryLang.Visible = False
            ToolStripComboBox2GoogleTransFrom.Visible = True
            ToolStripComboBox2GoogleTransTo.Visible = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Try

            ToolStripDropDownButton11GoogleTranslate.Visible = False
            ToolStripComboBox2GoogleDictionaryLang.Visible = True
            ToolStripComboBox2GoogleTransFrom.Visible = False
            ToolStripComboBox2GoogleTransTo.Visible = False
        Catch ex As Exception

        End Try
    End Sub
    
    ''' <summary>
    ''' A non-empty searchText overrides both the list selection and the text box. The text box is
    ''' used only when nothing is selected in the list.
    ''' </summary>
    Public Sub GoogleDicViewResultInWebBrowser(lbox As ListBox, Optional searchText As String = "")
        Try
            Dim s As String = ""
            ' The list selection is used first. The trimmed word box text is the fallback when
            ' nothing is selected in the list.
            If lbox.SelectedItem Is Nothing Then
                s = TextBox1MouseKey.Text.Trim
            Else
                s = lbox.Items(lbox.SelectedIndex).ToString
            End If
            If searchText.Length > 0 Then
                s = searchText
            End If
            ' GoogleDictionaryLang is indexed by the combo box position. With no language
            ' selected, the index is -1 and the catch ends the call.
            Dim Lang As String = GoogleDictionaryLang(ToolStripComboBox2GoogleDictionaryLang.SelectedIndex)
            Dim uri As New StringBuilder
            With uri
                .Append("http://www.google.com/dictionary?aq=f&langpair=")
                .Append(Lang)
                .Append("&q=")
                ' UrlEncode makes the word fit in a query, so "ice cream" becomes "ice+cream".
                .Append(System.Web.HttpUtility.UrlEncode(s))
                .Append("&hl=en")
            End With
            ' Opens the URL in a new web page tab and does not fetch or parse it here.
            createTabpage(TabPageCtrlRichWebPaf.webpage, uri.ToString, False)
        Catch ex As Exception

        End Try
    End Sub
  
    Public Sub GoogleTranslateResult()

        Try
            ' Only the English word list is used here, not the prediction or guess lists.
            If ListBox1EnglishWord.SelectedItem Is Nothing Then
                MsgBox("Please select a word.", vbInformation)
                Exit Sub
            End If
            Dim s As String = ListBox1EnglishWord.Items(ListBox1EnglishWord.SelectedIndex).ToString
            ' The combo positions are mapped to Google language codes. For example, "cat" from
            ' English to French builds "...&text=cat&sl=en&tl=fr".
            Dim TransFrom As String = GoogleGetCodeID(ToolStripComboBox2GoogleTransFrom.SelectedIndex) '"en", "fr"
            Dim TransTo As String = GoogleGetCodeID(ToolStripComboBox2GoogleTransTo.SelectedIndex) '"en", "fr"
            Dim uri As New StringBuilder
            With uri
                .Append("http://translate.google.com.my/translate_t?hl=en&ie=UTF-8&text=")
                .Append(System.Web.HttpUtility.UrlEncode(s))
                .Append("&sl=")
                .Append(TransFrom)
                .Append("&tl=")
                .Append(TransTo)
            End With
            GoogleTranslateNew(uri.ToString)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets a status message, builds a dictionary query for SearchText and returns whether
    ''' GoogleDictionary found a non-empty description. The request runs on the UI thread, so the
    ''' form does not respond until it returns, and GoogleDictionary sets the status to "Done.".
    ''' </summary>
    Public Function GoogleDictionaryResult(ByVal SearchText As String) As Boolean
        ToolStripLabel7StatueText.Text = "Searching..."
        Dim Valid As Boolean = False
        Try
            Dim s As String = ListBox1EnglishWord.SelectedItem
            Dim Lang As String = GoogleDictionaryLang(ToolStripComboBox2GoogleDictionaryLang.SelectedIndex)
            Dim uri As New StringBuilder
            With uri
                .Append("http://www.google.com/dictionary?aq=f&langpair=")
                .Append(Lang)
                .Append("&q=")
                .Append(System.Web.HttpUtility.UrlEncode(SearchText))
                .Append("&hl=en")
            End With
            Valid = GoogleDictionary(SearchText, uri.ToString)

        Catch ex As Exception

        End Try
        Return Valid
    End Function
    ''' <summary>
    ''' Fetches a translate page and appends each non-empty hidden gtrans value to the result box.
    ''' It returns True once any value has been appended, and errors are shown in a message box.
    ''' </summary>
    Public Function GoogleTranslateNew(ByVal uri As String) As Boolean
        Dim Valid As Boolean = False
        Try
            Dim request As WebRequest = WebRequest.Create(uri)
            ' The default credentials let a proxy or server that asks for Windows authentication
            ' accept the request.
            request.Credentials = CredentialCache.DefaultCredentials
            Dim response As WebResponse = request.GetResponse()
            Dim responseStream As Stream = response.GetResponseStream()
            Dim reader As New StreamReader(responseStream, System.Text.Encoding.UTF8)
            Dim responseFromServer As String = reader.ReadToEnd()

            ' The greedy group runs to the last ">" on the same line, and the lookahead may match
            ' zero times. For example, <input type=hidden name=gtrans value="chat"> gives a group
            ' 1 of "chat" with its quotes, and the quotes are removed below.
            Dim pattern As String = "<INPUT type=hidden name=gtrans value=\s*(.*)(?=(\s|""))*>"
            Dim regex As New System.Text.RegularExpressions.Regex(pattern, RegexOptions.IgnoreCase)
            Dim match As MatchCollection = regex.Matches(responseFromServer)
            For index As Integer = 0 To match.Count - 1
                ' Group 1 is the hidden field's value, the translation, here without its quotes.
                Dim desc As String = System.Web.HttpUtility.HtmlDecode(match(index).Groups(1).ToString().Replace("""", String.Empty)).Trim
                If desc.Length > 0 Then
                    ' The text is appended on a new line, so earlier results stay in the box.
                    If ToolStripTextBox1Result.TextLength > 0 Then desc = vbCrLf & desc
                    ToolStripTextBox1Result.AppendText(desc)
                    Valid = True
                End If
            Next
            reader.Close()
            response.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return Valid
    End Function
    ''' <summary>
    ''' Fetches a dictionary page, finds the meta tag named description and appends its cleaned text
    ''' to the result box. It returns True only when the last description found was not empty, and
    ''' the status always ends as "Done.", even after an error.
    ''' </summary>
    Public Function GoogleDictionary(searchTxt As String, ByVal uri As String) As Boolean
        Dim Valid As Boolean = False
        Try
            Dim request As WebRequest = WebRequest.Create(uri)
            request.Credentials = CredentialCache.DefaultCredentials
            Dim response As WebResponse = request.GetResponse()
            Dim responseStream As Stream = response.GetResponseStream()
            Dim reader As New StreamReader(responseStream, System.Text.Encoding.UTF8)
            Dim responseFromServer As String = reader.ReadToEnd()

            ' Group 1 takes the name up to the last " content=" on a line, and group 2 runs
            ' greedily to the end of the line. Group 2 can therefore carry the closing quote and
            ' ">", which the replaces below remove.
            Dim pattern As String = "<META name=\s*(.*) content=\s*(.*)(?=(\s|""))"

            Dim regex As New System.Text.RegularExpressions.Regex(pattern, RegexOptions.IgnoreCase)
            Dim match As MatchCollection = regex.Matches(responseFromServer)
            For index As Integer = 0 To match.Count - 1
                ' The regex ignores case, but this name check does not, so only a lower-case
                ' "description" after quote removal is used.
                If match(index).Groups(1).ToString().Replace("""", String.Empty) = "description" Then
                    ' the description is encoded in HTML
                    Dim descr As String = HtmlDecode(match(index).Groups(2).ToString())
                    'removing
                    descr = descr.Replace("- Google's free online dictionary service.", "")
                    descr = descr.Replace("Google's free online dictionary service.", "")
                    descr = descr.Replace("""", "")
                    descr = descr.Replace(">", "").Trim
                    ' Removing "word :" leaves only the meaning. Example: content "cat : a small
                    ' animal - Google's free online dictionary service." becomes "cat : a small
                    ' animal" and then "a small animal".
                    descr = descr.Replace(searchTxt & " :", "").Trim
                    ' The text is appended on a new line, so earlier results stay in the box.
                    If descr.Length > 0 And ToolStripTextBox1Result.TextLength > 0 Then descr = vbCrLf & descr
                    ToolStripTextBox1Result.AppendText(descr)
                    ' Each description match sets Valid again, so the last match decides the
                    ' return value.
                    If descr.Length <= 0 Then
                        Valid = False
                    Else
                        Valid = True
                        ' Moving the caret to the start and scrolling keeps the first result in
                        ' view after appending.
                        ToolStripTextBox1Result.SelectionStart = 0
                        ToolStripTextBox1Result.SelectionLength = 0
                        ToolStripTextBox1Result.ScrollToCaret()
                    End If
                End If
            Next
            responseStream.Flush()
            responseStream.Close()
            reader.Close()
            response.Close()

            responseFromServer = Nothing


            reader.Close()
            response.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ToolStripLabel7StatueText.Text = "Done."
        Return Valid
    End Function
    ''' <summary>
    ''' Parses the page the same way as GoogleDictionary. Each description is appended with no line
    ''' break, so several results run together in the result box.
    ''' </summary>
    Public Function GoogleDictionaryOld(searchTxt As String, ByVal uri As String) As Boolean
        Dim Valid As Boolean = False
        Try
            Dim request As WebRequest = WebRequest.Create(uri)
            request.Credentials = CredentialCache.DefaultCredentials
            Dim response As WebResponse = request.GetResponse()
            Dim responseStream As Stream = response.GetResponseStream()
            Dim reader As New StreamReader(responseStream, System.Text.Encoding.UTF8)
            Dim responseFromServer As String = reader.ReadToEnd()

            Dim pattern As String = "<META name=\s*(.*) content=\s*(.*)(?=(\s|""))"

            Dim regex As New System.Text.RegularExpressions.Regex(pattern, RegexOptions.IgnoreCase)
            Dim match As MatchCollection = regex.Matches(responseFromServer)
            For index As Integer = 0 To match.Count - 1
                If match(index).Groups(1).ToString().Replace("""", String.Empty) = "description" Then
                    ' the description is encoded in HTML
                    Dim descr As String = HtmlDecode(match(index).Groups(2).ToString())
                    'removing
                    descr = descr.Replace("- Google's free online dictionary service.", "")
                    descr = descr.Replace("Google's free online dictionary service.", "")
                    descr = descr.Replace("""", "")
                    descr = descr.Replace(">", "").Trim
                    descr = descr.Replace(searchTxt & " :", "").Trim
                    ToolStripTextBox1Result.AppendText(descr)
                    If descr.Length <= 0 Then
                        Valid = False
                    Else
                        Valid = True
                        ToolStripTextBox1Result.SelectionStart = 0
                        ToolStripTextBox1Result.SelectionLength = 0
                        ToolStripTextBox1Result.ScrollToCaret()
                    End If
                End If
            Next
            responseStream.Flush()
            responseStream.Close()
            reader.Close()
            response.Close()

            responseFromServer = Nothing


            reader.Close()
            response.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ToolStripLabel7StatueText.Text = "Done."
        Return Valid
    End Function
    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs)
        Try
            ' Only the English list (tab 0) and the prediction list (tab 1) open a browser tab.
            ' The guess tab does nothing.
            Select Case TabControl4.SelectedIndex
                Case 0
                    GoogleDicViewResultInWebBrowser(ListBox1EnglishWord)
                Case 1
                    GoogleDicViewResultInWebBrowser(ListBox1WordPrediction)
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripMenuItem12TranslateUseGoogleDictionary_Click(sender As Object, e As EventArgs)
        Try
            ' Being offline only sets the status text, and the lookup below is still attempted.
            If My.Computer.Network.IsAvailable = False Then
                ToolStripLabel7StatueText.Text = "not connected!"
            Else
                If My.Computer.Network.IsAvailable = True Then
                End If
            End If
        Catch ex As Exception

        End Try

        Try
            ' Uses the English list's selection. With nothing selected, Items(-1) throws and the
            ' empty catch hides it.
            Dim s As String = ListBox1EnglishWord.Items(ListBox1EnglishWord.SelectedIndex).ToString
            Dim Lang As String = GoogleDictionaryLang(ToolStripComboBox2GoogleDictionaryLang.SelectedIndex)
            TranslateTextGoogleDictionary(s, Lang)

        Catch ex As Exception

        End Try
    End Sub   
   
    Public Sub TranslateTextGoogleDictionary(ByVal input As String, ByVal languagePair1 As String)
        Try
            Dim uri As New StringBuilder
            With uri
                .Append("http://www.google.com/dictionary?aq=f&langpair=")
                .Append(languagePair1)
                .Append("&q=")
                .Append(System.Web.HttpUtility.UrlEncode(input))
                .Append("&hl=en")
            End With
            ' Loads the page in WebBrowser1 and does not parse it here. When WebBrowser1 was
            ' created by ResetWebBrowser, web_DocumentCompleted receives the loaded page.
            Me.WebBrowser1.Navigate(uri.ToString)
        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine)
        End Try
    End Sub

    Private Sub DictionaryStudioToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DictionaryStudioToolStripMenuItem.Click
        Try
            If ListBox1EnglishWord.Items.Count <= 0 Then
                MsgBox("Please select a dictionary.", vbQuestion, "Nothing todo?")
                Exit Sub
            End If
            ' The chosen dictionary's name goes to the studio form together with the loaded word
            ' list. With no dictionary chosen, Items(-1) throws and the form is not opened.
            Dim s As String = ToolStripDictionaries.Items(ToolStripDictionaries.SelectedIndex).ToString
            Dim DictionaryStudio1 As New CacheGoogleDictionaryForm
            DictionaryStudio1.SetDicFrom = s
            DictionaryStudio1.SetDictionary = DicDatabase
            DictionaryStudio1.Show()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem13DictionaryStudio2_Click(sender As System.Object, e As System.EventArgs)
        Try
            If ListBox1EnglishWord.Items.Count <= 0 Then
                MsgBox("Please select a dictionary.", vbQuestion, "Nothing todo?")
                Exit Sub
            End If
            Dim DictionaryStudio1 As New CacheGoogleDictionaryForm

            ' Unlike the Dictionary Studio item, this one passes only the word list and not the
            ' dictionary name.
            DictionaryStudio1.SetDictionary = DicDatabase
            DictionaryStudio1.Show()
        Catch ex As Exception

        End Try


    End Sub
    Public Sub ResetWebBrowser()
        Try
            ' A new browser replaces the field each time. Script errors are suppressed so pages
            ' cannot raise error dialogs, and the completion handler is attached to the new
            ' instance.
            WebBrowser1 = New WebBrowser
            With WebBrowser1
                .ScriptErrorsSuppressed = True
            End With
            AddHandler WebBrowser1.DocumentCompleted, AddressOf web_DocumentCompleted
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripMenuTTSXP_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuTTSXP.Click
        Try
            ' Builds the path of the speech control panel applet under Common Files and opens it.
            ' Shell execute is needed for a .cpl file to open through its file association instead
            ' of being run as a program. If the file is missing, the error is swallowed and
            ' nothing happens.
            Dim x As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)
            x = x & "\Microsoft Shared\Speech\sapi.cpl"
            Dim pro = New System.Diagnostics.ProcessStartInfo(x.Trim)
            pro.UseShellExecute = True
            Process.Start(pro)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenutTTS7Vista_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenutTTS7Vista.Click
        Try
            ' The same applet launch, with the path taken from the system directory's SpeechUX
            ' folder.
            Dim x As String = System.Environment.SystemDirectory & "\Speech\SpeechUX\sapi.cpl"
            Dim pro = New System.Diagnostics.ProcessStartInfo(x.Trim)
            pro.UseShellExecute = True
            Process.Start(pro)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuTTS64bit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuTTS64bit.Click
        Try
            ' A fixed path under SysWOW64 for the same applet. It works only when Windows is
            ' installed on drive C.
            Dim x As String = "C:\Windows\SysWOW64\Speech\SpeechUX\sapi.cpl"
            Dim pro = New System.Diagnostics.ProcessStartInfo(x.Trim)
            pro.UseShellExecute = True
            Process.Start(pro)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Because the field is declared WithEvents, any Handles clause on recognizer events follows
    ''' each new engine that is assigned to it.
    ''' </summary>
    Private WithEvents recognizer As SpeechRecognitionEngine
    Public Sub SpeechRecognitionStart()
        Try
        Catch ex As Exception

        End Try

    End Sub

    Public Sub SpeechRecognitionStop()
        Try
        Catch ex As Exception

        End Try

    End Sub
    Public Sub SpeechRecognitionDotNetStart()
        Try
            ' A new engine is made on every call, and the one before it stops and is let go.
            ' SetInputToDefaultAudioDevice throws when no recording device exists, and the message
            ' box reports it.
            If recognizer IsNot Nothing Then recognizer.Dispose()
            recognizer = New SpeechRecognitionEngine()
            dictationGrammar = New DictationGrammar()
            recognizer.SetInputToDefaultAudioDevice()

            Dim customDictGrammar As Grammar = Me.CreateCustomGrammar()
            ' All grammars are unloaded first, so the custom grammar is the only one active.
            recognizer.UnloadAllGrammars()
            recognizer.LoadGrammar(customDictGrammar)

            ' Multiple mode keeps recognizing phrase after phrase until the engine is stopped,
            ' instead of ending after the first result.
            recognizer.RecognizeAsync(RecognizeMode.Multiple)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a Choices set from every word in DicDatabase by joining the words with commas and
    ''' splitting the result again. Example: "cat" and "dog" become "cat,dog" and then {"cat",
    ''' "dog"}. A word that contains a comma is split into separate choices, and with no words the
    ''' split still gives one element, an empty string.
    ''' </summary>
    Public Function EnglishWordStringbuilderChoices() As Choices
        Dim wordChoices = New Choices()
        Dim s1 As New StringBuilder
        For i As Integer = 0 To DicDatabase.Count - 1
            With s1
                .Append(DicDatabase.Item(i))
                If i <> DicDatabase.Count - 1 Then
                    .Append(",")
                End If
            End With
        Next
        Dim s() As String = s1.ToString.Split(",")
        wordChoices.Add(s)
        Return wordChoices
    End Function


End Class
