' Connects voice recognition to the tabbed rich-text editor, runs online dictionary lookups, and
' builds and loads display-language captions. The start and stop toolbar buttons enable and
' disable each other and pick an engine from a menu check. Recognizer events send interim text to
' the status label and final phrases to VoiceText, which writes words or "pc" commands into the
' RichTextBox of the selected tab. Two menu items are kept mutually exclusive, and
' CreateCustomGrammar reads them to choose free dictation or the EnglishWordStringbuilderChoices
' word list. ComputeLocalizationDefault gathers the current English captions into a one-row table
' with fixed column keys, and LoadLocalizationXML lists the extra languages found in
' localization.xml.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Data.OleDb

Imports System.Xml.XPath
Imports System.Xml

Imports System.Data.SqlTypes

Imports System.Drawing.Printing


Imports System.Runtime.InteropServices
Imports System.Speech
Imports System.Speech.Synthesis
Imports System.Speech.Recognition

Imports System.Media
Imports System.Web
Imports System.Xml.Serialization

Imports Ionic.Zip

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the grammar from the dictation menu item: free dictation when it is checked,
    ''' otherwise a fixed list of allowed words held in EnglishWordStringbuilderChoices.
    ''' </summary>
    Public Function CreateCustomGrammar() As Grammar
        Dim words As GrammarBuilder = New GrammarBuilder()

        ' Only Checked and Unchecked are handled, so an Indeterminate state would leave the
        ' builder empty.
        Select Case TestToolStripMenuItemDictationDefault.CheckState
            Case CheckState.Checked
                words.AppendDictation()
            Case CheckState.Unchecked
                words.Append(EnglishWordStringbuilderChoices)
        End Select

        Dim newGrammar As Grammar = New Grammar(words)
        newGrammar.Enabled = True
        newGrammar.Name = "test"
        Return newGrammar
    End Function

    ''' <summary>
    ''' Reads the word file in the startup folder's dictionaries\English directory and returns its
    ''' entries as one Choices set. The reader is opened outside any Try, so a missing file raises
    ''' an exception to the caller.
    ''' </summary>
    Public Function NewChoices() As Speech.Recognition.Choices
        Dim wordChoices = New Speech.Recognition.Choices()
        Dim MyStreamReader As New IO.StreamReader(Application.StartupPath _
               & "\dictionaries\English\English Word List.txt")

        Dim lines() As String
        Dim FileString As String = MyStreamReader.ReadToEnd
        MyStreamReader.Close()
        ' All spaces are removed before splitting, so an entry "ice cream" becomes the single
        ' token "icecream".
        FileString = FileString.Replace(" ", "")
        ' The text is split at carriage returns only, and the number of pieces is what the status
        ' label reports.
        lines = FileString.Split(vbCr)
        wordChoices.Add(lines)
        ToolStripLabel7StatueText.Text = "English Grammar : " & lines.Count
        Return wordChoices
    End Function

    ''' <summary>
    ''' Stops asynchronous recognition on the framework recognizer. Any exception is swallowed, so
    ''' the status text changes only when the stop call returns normally.
    ''' </summary>
    Public Sub SpeechRecognitionDotNetStop()
        Try
            recognizer.RecognizeAsyncStop()
            ToolStripLabel7StatueText.Text = "Recognize Stop"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Final recognition results are routed to VoiceText, which decides between a command and plain
    ''' text.
    ''' </summary>
    Public Sub SpeechRecognitionDotNet_SpeechRecognized(ByVal sender As Object, ByVal e As System.Speech.Recognition.SpeechRecognizedEventArgs) Handles recognizer.SpeechRecognized
        Try
            VoiceText(e.Result.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Interim guesses are shown in the status label only and never touch the document. The final
    ''' SpeechRecognized result replaces them there.
    ''' </summary>
    Public Sub SpeechRecognitionDotNet_SpeechHypothesized(ByVal sender As Object, ByVal e As System.Speech.Recognition.SpeechHypothesizedEventArgs) Handles recognizer.SpeechHypothesized
        Try
            ToolStripLabel7StatueText.Text = e.Result.Text
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fires when audio that looks like speech begins, before any hypothesis arrives.
    ''' </summary>
    Public Sub SpeechRecognitionDotNet_SpeechDetected(ByVal sender As Object, ByVal e As System.Speech.Recognition.SpeechDetectedEventArgs) Handles recognizer.SpeechDetected
        Try
            ToolStripLabel7StatueText.Text = "Voice Detected"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts recognition. The start button is disabled and the stop button (ToolStripButton29) is
    ''' enabled first, so at most one of the two can be clicked at a time.
    ''' </summary>
    Private Sub ToolStripSplitButtonRecognition_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButtonRecognition.ButtonClick
        Try
            ToolStripSplitButtonRecognition.Enabled = False
            ToolStripButton29.Enabled = True
            ' A checked menu item selects the framework recognizer, and an unchecked one selects
            ' the other start routine.
            Select Case NETFrameworkSpeechRecognitionToolStripMenuItem.CheckState
                Case CheckState.Checked
                    SpeechRecognitionDotNetStart()
                Case CheckState.Unchecked
                    SpeechRecognitionStart()
            End Select
            ' This prompt is set only if the chosen start call returns without throwing.
            ToolStripLabel7StatueText.Text = "Say something.."
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reverses the start handler: it enables the start button, disables the stop button and then
    ''' stops the engine.
    ''' </summary>
    Private Sub ToolStripButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton29.Click
        Try
            ToolStripSplitButtonRecognition.Enabled = True
            ToolStripButton29.Enabled = False
            ToolStripLabel7StatueText.Text = "Recognize Stop"
            ' The engine to stop is chosen from the menu's current state. That menu must not
            ' change while recognition runs, or the stop call will go to the engine that was not
            ' started.
            Select Case NETFrameworkSpeechRecognitionToolStripMenuItem.CheckState
                Case CheckState.Checked
                    SpeechRecognitionDotNetStop()
                Case CheckState.Unchecked
                    SpeechRecognitionStop()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the engine-selection check by hand. The new state takes effect at the next start or
    ''' stop click.
    ''' </summary>
    Private Sub NETFrameworkSpeechRecognitionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NETFrameworkSpeechRecognitionToolStripMenuItem.Click
        Try
            If NETFrameworkSpeechRecognitionToolStripMenuItem.Checked Then
                NETFrameworkSpeechRecognitionToolStripMenuItem.Checked = False
            Else
                NETFrameworkSpeechRecognitionToolStripMenuItem.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the word-list item and the dictation item opposite, so exactly one is checked.
    ''' CreateCustomGrammar relies on that when it tests the dictation item.
    ''' </summary>
    Private Sub ToolStripMenuItemEnglishDictionary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemEnglishDictionary.Click
        Try
            If ToolStripMenuItemEnglishDictionary.Checked Then
                ToolStripMenuItemEnglishDictionary.Checked = False
                TestToolStripMenuItemDictationDefault.Checked = True
            Else
                ToolStripMenuItemEnglishDictionary.Checked = True
                TestToolStripMenuItemDictationDefault.Checked = False
                ' The warning appears only when switching to the word list, not when switching
                ' back to dictation.
                MsgBox("This maybe take a moment when loading the dictionary", MsgBoxStyle.Information, "When click speak recognizer.")
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the word-list handler so that the two items always stay in opposite states.
    ''' </summary>
    Private Sub TestToolStripMenuItemDictationDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestToolStripMenuItemDictationDefault.Click
        If TestToolStripMenuItemDictationDefault.Checked Then
            TestToolStripMenuItemDictationDefault.Checked = False
            ToolStripMenuItemEnglishDictionary.Checked = True
        Else
            ToolStripMenuItemEnglishDictionary.Checked = False
            TestToolStripMenuItemDictationDefault.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Writes one recognised phrase into the RichTextBox on the selected tab. A phrase that is
    ''' exactly one of the "pc" commands inserts a control text; any other phrase is inserted as
    ''' words.
    ''' </summary>
    Sub VoiceText(ByVal txt As String)
        '============================================
        'this will connect with speech recognizer
        '============================================
        Try
            ' Lowercasing lets the commands match whatever capitalisation the recogniser returns,
            ' and it also means dictated words are written in lowercase.
            txt = txt.ToLower
            ' With no tab selected, SelectedIndex is -1 and this lookup throws. The Catch below
            ' then drops the phrase silently.
            Dim tp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            ' The tab's first child control is taken to be its editor. If it is any other control,
            ' the conversion fails and the phrase is dropped.
            Dim rtb As RichTextBox = tp.Controls.Item(0)
            ' A command matches only when it is the whole recognised phrase; "pc enter please" is
            ' inserted as plain text.
            ' Each phrase is appended, so the document keeps its formatting and pictures.
            Select Case txt
                Case "pc enter"
                    rtb.AppendText(vbNewLine)
                ' "pc new-line" is an alias that does the same thing as "pc enter".
                Case "pc new-line"
                    rtb.AppendText(vbNewLine)
                Case "pc space"

                    rtb.AppendText(" ")
                Case "pc tab"
                    rtb.AppendText(vbTab)
                Case "pc date"
                    ' The date and time use the current culture's default format.
                    rtb.AppendText(DateTime.Now.ToString)
                Case Else
                    ' A trailing space keeps phrases apart: "Hello World" followed by "again"
                    ' yields "hello world again ".
                    rtb.AppendText(txt + " ")


            End Select
            ' The caret is moved to the end, after the inserted words.
            rtb.SelectionStart = rtb.TextLength
            ' A zero selection length leaves a bare caret, so the next phrase does not replace any
            ' text.
            rtb.SelectionLength = 0
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens a web page through the shell's default handler and then closes the form. Any failure
    ''' is ignored.
    ''' </summary>
    Private Sub Timer1DemoTestTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            Process.Start("https://secure.shareit.com/shareit/cart.html?PRODUCT[300332309]=1")

            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Looks up the text in TextBox1MouseKey with the online dictionary and reports a miss in a
    ''' message box.
    ''' </summary>
    Private Sub SearchEnterTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ToolStripTextBox1Result.Text = ""


            ' The Boolean result of the ping is ignored. Only an exception from it, for example
            ' when the host cannot be resolved, ends the handler, and the Catch swallows it.
            My.Computer.Network.Ping("www.google.com", 1000)

            Dim selectedtext As String = ""
            ' Unlike the list-based search below, an empty text box is not rejected here, and an
            ' empty query is sent.
            If TextBox1MouseKey.TextLength > 0 Then
                selectedtext = TextBox1MouseKey.Text
            End If

            ' The combo's SelectedIndex indexes the GoogleDictionaryLang array directly. An index
            ' of -1 throws, and the Catch ends the search without a message.
            Dim language As String = GoogleDictionaryLang(ToolStripComboBox2GoogleDictionaryLang.SelectedIndex)
            Dim url As StringBuilder = New StringBuilder()
            With url
                .Append("http://www.google.com/dictionary?aq=f&langpair=")
                .Append(language)
                .Append("&q=")
                ' UrlEncode turns spaces into plus signs and escapes reserved characters, so "ice
                ' cream" is sent as q=ice+cream.
                .Append(HttpUtility.UrlEncode(selectedtext))
                .Append("&hl=en")
            End With
            ' GoogleDictionary receives both the raw word and the full query address, and only a
            ' False return produces the message.
            If GoogleDictionary(selectedtext, url.ToString) = False Then
                MsgBox("Cannot found the word from the online service", MsgBoxStyle.Information, "Online Service")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Searches online for the word selected in the list of the active tab page (tab 0 for English
    ''' words, tab 1 for predictions).
    ''' </summary>
    Private Sub ToolStripSplitButton2_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Try


            My.Computer.Network.Ping("www.google.com", 1000)

            Dim selectedtext As String = ""
            ' When the tab is neither 0 nor 1, selectedtext stays empty and the length check below
            ' prompts the user.
            Select Case TabControl4.SelectedIndex
                Case 0
                    ' When nothing is selected, Items(-1) throws, and the Catch ends the handler
                    ' without showing the prompt.
                    selectedtext = ListBox1EnglishWord.Items(ListBox1EnglishWord.SelectedIndex).ToString
                Case 1
                    selectedtext = ListBox1WordPrediction.Items(ListBox1WordPrediction.SelectedIndex).ToString

            End Select

            ' This check catches an unhandled tab or a list item whose text is empty.
            If selectedtext.Length <= 0 Then
                MsgBox("Please select a word from wordlist", MsgBoxStyle.Question, "Search Online")
                Exit Sub
            End If
            Dim language As String = GoogleDictionaryLang(ToolStripComboBox2GoogleDictionaryLang.SelectedIndex)
            Dim url As StringBuilder = New StringBuilder()
            With url
                .Append("http://www.google.com/dictionary?aq=f&langpair=")
                .Append(language)
                .Append("&q=")
                .Append(HttpUtility.UrlEncode(selectedtext))
                .Append("&hl=en")
            End With
            If GoogleDictionary(selectedtext, url.ToString) = False Then
                MsgBox("Cannot found the word from the online service", MsgBoxStyle.Information, "Online Service")
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Builds the default English caption set as a DataSet named "localization" holding one table
    ''' "english" with a single row. Each column key names one caption slot, and the current
    ''' designer text of dialogs and controls fills the slots.
    ''' </summary>
    Public Sub ComputeLocalizationDefault() 'generate english localization
        Try

            ' The field is replaced on every call. If a later step throws, it holds a DataSet with
            ' no table, because the table is added only at the end.
            ComputeLocalizationDefaultEnglish = New DataSet("localization")
            Dim dataTable2 As DataTable = New DataTable("english")

            Dim columnmap As DataColumn

            Dim CellCount As Integer
            For CellCount = 1 To 12
                ' Every column refuses DBNull, so every slot must receive a string before the row
                ' is added.
                columnmap = dataTable2.Columns.Add("A" & CellCount, Type.GetType("System.String"))
                columnmap.AllowDBNull = False

            Next
            For CellCount = 1 To 10
                columnmap = dataTable2.Columns.Add("B" & CellCount, Type.GetType("System.String"))
                columnmap.AllowDBNull = False

            Next
            For CellCount = 1 To 10
                columnmap = dataTable2.Columns.Add("C" & CellCount, Type.GetType("System.String"))
                columnmap.AllowDBNull = False

            Next
            ' T01 to T09 are zero-padded, while the loop below uses unpadded names from T10 up.
            ' Keys such as "T05" and "T5" are different columns.
            columnmap = dataTable2.Columns.Add("T01", Type.GetType("System.String"))
            columnmap.AllowDBNull = False
            columnmap = dataTable2.Columns.Add("T02", Type.GetType("System.String"))
            columnmap.AllowDBNull = False
            columnmap = dataTable2.Columns.Add("T03", Type.GetType("System.String"))
            columnmap.AllowDBNull = False
            columnmap = dataTable2.Columns.Add("T04", Type.GetType("System.String"))
            columnmap.AllowDBNull = False
            columnmap = dataTable2.Columns.Add("T05", Type.GetType("System.String"))
            columnmap.AllowDBNull = False
            columnmap = dataTable2.Columns.Add("T06", Type.GetType("System.String"))
            columnmap.AllowDBNull = False
            columnmap = dataTable2.Columns.Add("T07", Type.GetType("System.String"))
            columnmap.AllowDBNull = False
            columnmap = dataTable2.Columns.Add("T08", Type.GetType("System.String"))
            columnmap.AllowDBNull = False
            columnmap = dataTable2.Columns.Add("T09", Type.GetType("System.String"))
            columnmap.AllowDBNull = False
            ' This adds 119 columns, T10 to T128. With A1–A12, B1–B10, C1–C10 and T01–T09, the
            ' table has 160 columns.
            For CellCount = 10 To 128
                columnmap = dataTable2.Columns.Add("T" & CellCount, Type.GetType("System.String"))
                columnmap.AllowDBNull = False

            Next
            Dim row As DataRow = dataTable2.NewRow
            ' Each dialog is created only to read its captions and is disposed right away. It is
            ' never shown.
            Dim F1 As New ActivationForm2
            row("A1") = F1.GroupBox2.Text
            row("A2") = F1.Text
            row("A3") = F1.Label5.Text
            row("A4") = F1.GroupBox1.Text
            row("A5") = F1.Button3.Text
            row("A6") = F1.Button2.Text
            row("A7") = F1.Button1.Text
            row("A8") = F1.Button4.Text
            row("A9") = F1.Label2.Text
            row("A10") = F1.Label3.Text
            row("A11") = F1.Label4.Text
            row("A12") = F1.Label7.Text
            F1.Dispose()
            Dim F2 As New CacheDictionaryDialog1
            row("B1") = F2.Text
            ' B2 is a fixed literal rather than a caption read from the dialog.
            row("B2") = "Dictionary"
            row("B3") = F2.GroupBox2.Text
            row("B4") = F2.GroupBox1.Text
            row("B5") = F2.GroupBox3.Text
            row("B6") = F2.GroupBox4.Text
            row("B7") = F2.Button1.Text
            row("B8") = F2.Button2.Text
            row("B9") = F2.OK_Button.Text
            row("B10") = F2.Cancel_Button.Text
            F2.Dispose()
            Dim F3 As New LicenceDialog1
            row("C1") = F3.Text
            row("C2") = F3.TabPage1.Text
            row("C3") = F3.RichTextBox2.Text
            row("C4") = F3.GroupBox1.Text
            row("C5") = F3.Button1.Text
            row("C8") = F3.Button4.Text
            F3.Dispose()

            ' The T slots hold this form's own menu, toolbar, tab and group-box captions.
            row("T01") = OpenDocToolStripMenuItem6.Text
            row("T02") = ToolStripMenuItem15.Text
            row("T03") = SaveTextToAudioToolStripMenuItem7.Text
            row("T04") = ToolStripMenuItem6.Text ' Read
            ' Some slots are deliberately blank and are set to an empty string explicitly.
            row("T05") = ""
            ' Edit
            row("T06") = RichTextDocumentToolStripMenuItem.Text
            row("T07") = PlayToolStripMenuItem1.Text
            row("T08") = ReadFromPointerToolStripMenuItem.Text
            row("T09") = PauseToolStripMenuItem1.Text
            row("T10") = StopToolStripMenuItem1.Text ' end
            row("T11") = ResumeToolStripMenuItem7.Text
            row("T12") = CleanAllTextToolStripMenuItem.Text 'end Edit
            ' Option
            row("T13") = ToolStripDropDownButton2.Text
            row("T14") = ToolStripButton3.Text
            row("T15") = ToolStripButton5.Text
            row("T16") = ToolStripButton4.Text
            row("T17") = ToolStripButton19.Text
            'end of edit
            row("T18") = ToolStripDropDownButton3.Text '- Help
            row("T19") = ToolStripDropDownButton4.Text
            row("T20") = HowToUseToolStripMenuItem.Text
            row("T23") = BuyNowToolStripMenuItem.Text
            row("T26") = AboutToolStripMenuItem.Text
            ' main toolbar
            row("T27") = QuickSaveToolStripMenuItem.Text
            row("T28") = OpenTextFilesToolStripMenuItem.Text
            row("T29") = InsertPictureToolStripMenuItem.Text
            row("T31") = RedoToolStripMenuItem.Text
            row("T32") = UndoToolStripMenuItem.Text
            row("T33") = FontStyleFormatToolStripMenuItem.Text
            row("T34") = ToolStripMenuItem6ResizeFont.Text
            row("T35") = ColorToolStripMenuItem.Text 'color
            row("T36") = PrintToolStripMenuItem.Text 'print
            row("T37") = ToolStripMenuItem5.Text
            row("T38") = PrintPreviewToolStripMenuItem.Text
            row("T39") = PrintFormToolStripMenuItem.Text

            ' main toolbar - recognition
            row("T40") = ToolStripSplitButtonRecognition.Text
            row("T41") = ToolStripButton29.Text 'Stop Recognition
            row("T42") = ToolStripButton7.Text
            'main toolbar - translate
            row("T43") = ToolStripButton12.Text
            'main toolbar - replace
            row("T44") = ToolStripButton16.Text
            row("T45") = ToolStripButton13.Text
            ' insert
            row("T46") = ToolStripButton22.Text
            ' print
            row("T47") = ToolStripDropDownButton9.Text
            row("T48") = PageSetupToolStripMenuItem.Text
            row("T49") = PrintPreviewToolStripMenuItem1.Text
            row("T50") = PrintToolStripMenuItem1.Text
            ' Quick Full Screen hiding toolbar
            row("T51") = ToolStripButton23.Text
            'highlight
            row("T52") = ToolStripButton24.Text
            ' predition - translation dictionary cache
            row("T53") = ToolStripDropDownButton11.Text
            row("T54") = WebPageToolStripMenuItem.Text
            row("T55") = RichTextDocumentToolStripMenuItem1.Text
            ' tab page
            row("T57") = TabPage1.Text
            row("T58") = TabPage2.Text
            row("T59") = ""
            'tool strip
            row("T60") = BackgroundColorToolStripMenuItem.Text
            row("T61") = ""
            ' Group Box
            row("T62") = GroupBox2Dic.Text
            'translation button on web page
            row("T63") = ""

            row("T64") = TranslateToolStripMenuItem.Text
            row("T65") = UseWebBrowserToolStripMenuItem1.Text
            row("T68") = GroupBox3.Text
            row("T69") = WordWrapToolStripMenuItem.Text
            row("T70") = RightToLeftToolStripMenuItem.Text
            row("T71") = WordsCountToolStripMenuItem.Text
            row("T72") = ToolStripDropDownButton10.Text

            row("T73") = ""
            'TabPage ToolStrip
            'toolstrip page
            row("T74") = ToolStripDropDownButton11GoogleTranslate.Text
            row("T78") = ToolStripMenuItem10CacheDictionary.Text
            row("T79") = ToolStripMenuItem10.Text
            row("T80") = GoToolStripMenuItem.Text
            row("T81") = ReadSelectedTextToolStripMenuItem.Text
            row("T82") = ToolStripMenuItem9.Text
            row("T83") = CopySelectedTextToolStripMenuItem.Text
            'right click toobar menu case 1
            row("T84") = ToolStripMenuItem9CloseTabPage.Text
            row("T85") = ToolStripMenuItem9Copy.Text
            row("T86") = ToolStripMenuItem9Cut.Text
            row("T87") = ToolStripMenuItem9Paste.Text
            row("T88") = ToolStripMenuItem9Picture.Text
            row("T89") = ToolStripMenuItem9Date.Text
            row("T90") = ToolStripMenuItem9Undo.Text
            row("T91") = ToolStripMenuItem9Redo.Text
            row("T92") = ToolStripMenuItem9Bullet.Text
            row("T93") = ToolStripMenuItem9FontStyle.Text
            row("T94") = ToolStripMenuItem9Color.Text

            row("T96") = ToolStripMenuItem1Typingandspeak.Text
            row("T97") = AudioWaveToTextToolStripMenuItem.Text
            row("T98") = TextFiletxtEncodingToolStripMenuItem.Text
            row("T99") = ""
            row("T100") = ""
            row("T101") = ""
            ' Agent
            row("T102") = ToolStripMenuTTSXP.Text
            row("T103") = ToolStripMenutTTS7Vista.Text
            row("T104") = ToolStripMenuTTS64bit.Text

            ' Other
            row("T105") = ToolStripLabel1.Text
            row("T106") = ToolStripMenuItem1StartReadFromHere.Text 'Read Select and Edit
            row("T107") = ToolStripMenuItem1TypingEcho.Text
            row("T108") = ByLetterToolStripMenuItemByletter.Text
            row("T109") = SentencePressFullStopButtonToolStripMenuItem.Text
            row("T110") = ParagraphPressEnterKeyToolStripMenuItem.Text
            row("T111") = SpeakWhenTextMatchDictionaryToolStripMenuItem.Text
            row("T112") = SkipSingleCharactersToolStripMenuItem.Text
            row("T113") = RichTextDocumentWithDictionaryToolStripMenuItem.Text
            row("T114") = TestToolStripMenuItemDictationDefault.Text
            row("T115") = ToolStripMenuItemEnglishDictionary.Text
            row("T116") = GroupBox6.Text
            'align
            row("T117") = LeftToolStripMenuItem.Text
            row("T118") = AlignRightToolStripMenuItem.Text
            row("T119") = AlignCenterToolStripMenuItem.Text
            row("T120") = XPSDocumentToolStripMenuItem.Text
            row("T121") = ToolStripMenuItem1eBookNew.Text
            row("T122") = ToolStripMenuItem1eBookNewItem.Text
            row("T123") = AddCurrentOpenDocumentToolStripMenuItem.Text
            row("T124") = ToolStripMenuItem1RemoveResource.Text
            row("T125") = ToolStripMenuItem1EditResourceName.Text
            row("T126") = ToolStripButton6nextpage.Text
            row("T127") = ToolStripButton6PreviousPage.Text
            row("T128") = ToolStripDropDownButton12.Text
            ' Slots with no caption (C6, C7, C9, C10, T21, T22, ...) get an empty string, as T05 does.
            For Each col As DataColumn In dataTable2.Columns
                If row.IsNull(col) Then row(col) = ""
            Next

            ' The row is added only after it is complete, because Rows.Add validates the null
            ' constraints at this point.
            dataTable2.Rows.Add(row)


            ComputeLocalizationDefaultEnglish.Tables.Add(dataTable2)
        Catch ex As Exception
            ' Unlike the other handlers in this form, a failure here is reported to the user
            ' instead of being swallowed.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads localization.xml from the startup folder into ds_localization and lists the languages
    ''' in the combo box. Each table in the file is one language, and column "langname" in its first
    ''' row gives that language's display name.
    ''' </summary>
    Public Sub LoadLocalizationXML()
        Try

            Dim LocalizatFilePath As String = System.Windows.Forms.Application.StartupPath & "\localization.xml"
            ds_localization = New DataSet()
            ' If the file is missing or is not valid XML, ReadXml throws, the Catch leaves the
            ' combo untouched, and ds_localization is an empty DataSet.
            ds_localization.ReadXml(LocalizatFilePath)
            ' Index 0 is a placeholder and index 1 is the built-in English set. A table at
            ' position k in the file therefore appears at combo index k + 2. Items are never
            ' cleared, so calling this twice lists the entries twice.
            ToolStripComboBox2localization.Items.Add("Display Languages")
            ToolStripComboBox2localization.Items.Add("english")
            Dim CellCount As Integer
            For CellCount = 0 To ds_localization.Tables.Count - 1
                Dim tmptblname = ds_localization.Tables(CellCount).TableName.ToString
                ' A table named "de" whose first row has langname "Deutsch" is listed as "de -
                ' Deutsch". A table with no rows throws here, which skips the remaining tables and
                ' the steps below.
                tmptblname = tmptblname + " - " + ds_localization.Tables(CellCount).Rows(0).Item("langname").ToString
                ToolStripComboBox2localization.Items.Add(tmptblname)
            Next
            ' The placeholder is selected, so no language is active until the user picks one.
            ToolStripComboBox2localization.SelectedIndex = 0
            ' The designer hides the small combo until there are languages to choose from.
            ToolStripComboBox2localization.DropDownWidth = 150
            ToolStripComboBox2localization.Visible = True


        Catch ex As Exception
        End Try
    End Sub

End Class
