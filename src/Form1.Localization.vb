' Lets the user switch the interface language and transcribe a .wav file into the current
' document. For the language, the combo box text before its first hyphen picks a DataTable, and
' that table's first row supplies captions for menus, buttons, tab pages and group boxes through
' columns named T01 to T128. For transcription, the menu click stores a file path in
' waveTranscribeAudioFile, and TranscribeWavAudioFile connects a SAPI file stream, an in-process
' recognizer, a recognition context and a dictation grammar. The context's events then update the
' status label, append the recognized text and release the grammar and stream. The remaining
' handlers flip the check marks of option menu items, and some of them set related items at the
' same time.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Speech.Recognition
Imports System.Speech.Synthesis
Imports System.Management
Imports Microsoft.Office.Interop

Imports Ionic.Zip

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses of OnHypothesis, OnRecognition and
    ''' OnAudioStreamEnd bind to it. Each time TranscribeWavAudioFile assigns a new context, VB
    ''' moves those handlers from the old object to the new one.
    ''' </summary>
    Private WithEvents speechRecoContext As SpeechLib.SpInProcRecoContext

    ''' <summary>
    ''' Applies the language chosen in the combo box. The part of the item text before the first
    ''' hyphen, trimmed, selects the caption table. Any exception, such as a NullReferenceException
    ''' when no item is selected, is swallowed here and the captions stay as they were.
    ''' </summary>
    Private Sub ToolStripComboBox2localization_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2localization.SelectedIndexChanged
        Try
            Dim dsTable As DataTable
            Dim LocalizationID As String = ToolStripComboBox2localization.SelectedItem.ToString
            Dim TempLanguName As String = "english"
            ' Example: "polish - Polski" splits into "polish " and " Polski", and the trimmed
            ' first part "polish" is the key. Text without a hyphen is used whole and untrimmed,
            ' so it must equal a Case label exactly.
            If (LocalizationID.IndexOf("-") <> -1) Then
                TempLanguName = LocalizationID.Split("-"c)(0).Trim
            Else
                TempLanguName = LocalizationID
            End If

            Select Case TempLanguName
                ' English captions come from the first table of ComputeLocalizationDefaultEnglish,
                ' not from ds_localization.
                Case "english"
                    dsTable = ds_localization.Tables("english")
                    LoadLocalizationXMLtoCtrl(ComputeLocalizationDefaultEnglish.Tables(0))
                ' Each remaining case uses the table in ds_localization named exactly like the
                ' key. If that table is absent, Tables returns Nothing, and the first row access
                ' in LoadLocalizationXMLtoCtrl fails and shows its message box.
                Case "chinese"
                    dsTable = ds_localization.Tables("chinese")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "french"
                    dsTable = ds_localization.Tables("french")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "russion"
                    dsTable = ds_localization.Tables("russion")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "polish"
                    dsTable = ds_localization.Tables("polish")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "japanese"
                    dsTable = ds_localization.Tables("japanese")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "german"
                    dsTable = ds_localization.Tables("german")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "korean"
                    dsTable = ds_localization.Tables("korean")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "dutch"
                    dsTable = ds_localization.Tables("dutch")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "bulgarian"
                    dsTable = ds_localization.Tables("bulgarian")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "ChineseTraditional"
                    dsTable = ds_localization.Tables("ChineseTraditional")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "czech"
                    dsTable = ds_localization.Tables("czech")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "danish"
                    dsTable = ds_localization.Tables("danish")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "finnish"
                    dsTable = ds_localization.Tables("finnish")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "greek"
                    dsTable = ds_localization.Tables("greek")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "haitian"
                    dsTable = ds_localization.Tables("haitian")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "hebrew"
                    dsTable = ds_localization.Tables("hebrew")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "hungarian"
                    dsTable = ds_localization.Tables("hungarian")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "italian"
                    dsTable = ds_localization.Tables("italian")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "lithuanian"
                    dsTable = ds_localization.Tables("lithuanian")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "norwegain"
                    dsTable = ds_localization.Tables("norwegain")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "portuguese"
                    dsTable = ds_localization.Tables("portuguese")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "romanian"
                    dsTable = ds_localization.Tables("romanian")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "slovak"
                    dsTable = ds_localization.Tables("slovak")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "slovenian"
                    dsTable = ds_localization.Tables("slovenian")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "spanish"
                    dsTable = ds_localization.Tables("spanish")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "swedish"
                    dsTable = ds_localization.Tables("swedish")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "thai"
                    dsTable = ds_localization.Tables("thai")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "turkish"
                    dsTable = ds_localization.Tables("turkish")
                    LoadLocalizationXMLtoCtrl(dsTable)
                Case "philippines"
                    dsTable = ds_localization.Tables("philippines")
                    LoadLocalizationXMLtoCtrl(dsTable)
                ' A key with no matching case changes nothing, and the previous language's
                ' captions remain.
                Case Else

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies caption text from row 0 of the given table into the form's controls, one column key
    ''' per control. Other rows are ignored. The keys are not contiguous (T05, T21, T22 and others
    ''' are never read), so a table needs only the columns used below. All assignments share one
    ''' Try, so they run in order and stop at the first failure.
    ''' </summary>
    Private Sub LoadLocalizationXMLtoCtrl(ByVal dsTable As DataTable)
        Try
            ' Every caption comes from Rows(0). If the table has no rows, this first line throws
            ' IndexOutOfRangeException and no control is changed.
            OpenDocToolStripMenuItem6.Text = dsTable.Rows(0)("T01").ToString
            ToolStripMenuItem15.Text = dsTable.Rows(0)("T02").ToString
            SaveTextToAudioToolStripMenuItem7.Text = dsTable.Rows(0)("T03").ToString
            ToolStripMenuItem6.Text = dsTable.Rows(0)("T04").ToString
            RichTextDocumentToolStripMenuItem.Text = dsTable.Rows(0)("T06").ToString
            PlayToolStripMenuItem1.Text = dsTable.Rows(0)("T07").ToString
            ReadFromPointerToolStripMenuItem.Text = dsTable.Rows(0)("T08").ToString
            PauseToolStripMenuItem1.Text = dsTable.Rows(0)("T09").ToString
            StopToolStripMenuItem1.Text = dsTable.Rows(0)("T10").ToString
            ResumeToolStripMenuItem7.Text = dsTable.Rows(0)("T11").ToString
            CleanAllTextToolStripMenuItem.Text = dsTable.Rows(0)("T12").ToString
            ToolStripDropDownButton2.Text = dsTable.Rows(0)("T13").ToString
            ToolStripButton3.Text = dsTable.Rows(0)("T14").ToString
            ToolStripButton5.Text = dsTable.Rows(0)("T15").ToString
            ToolStripButton4.Text = dsTable.Rows(0)("T16").ToString
            ToolStripButton19.Text = dsTable.Rows(0)("T17").ToString
            ToolStripDropDownButton3.Text = dsTable.Rows(0)("T18").ToString
            ToolStripDropDownButton4.Text = dsTable.Rows(0)("T19").ToString
            HowToUseToolStripMenuItem.Text = dsTable.Rows(0)("T20").ToString
            BuyNowToolStripMenuItem.Text = dsTable.Rows(0)("T23").ToString
            AboutToolStripMenuItem.Text = dsTable.Rows(0)("T26").ToString()
            QuickSaveToolStripMenuItem.Text = dsTable.Rows(0)("T27").ToString()
            OpenTextFilesToolStripMenuItem.Text = dsTable.Rows(0)("T28").ToString()
            InsertPictureToolStripMenuItem.Text = dsTable.Rows(0)("T29").ToString()
            RedoToolStripMenuItem.Text = dsTable.Rows(0)("T31").ToString()
            UndoToolStripMenuItem.Text = dsTable.Rows(0)("T32").ToString()
            FontStyleFormatToolStripMenuItem.Text = dsTable.Rows(0)("T33").ToString()
            ToolStripMenuItem6ResizeFont.Text = dsTable.Rows(0)("T34").ToString()
            ColorToolStripMenuItem.Text = dsTable.Rows(0)("T35").ToString()
            PrintToolStripMenuItem.Text = dsTable.Rows(0)("T36").ToString()
            ToolStripMenuItem5.Text = dsTable.Rows(0)("T37").ToString()
            PrintPreviewToolStripMenuItem.Text = dsTable.Rows(0)("T38").ToString()
            PrintFormToolStripMenuItem.Text = dsTable.Rows(0)("T39").ToString()
            ToolStripSplitButtonRecognition.Text = dsTable.Rows(0)("T40").ToString()
            ToolStripButton29.Text = dsTable.Rows(0)("T41").ToString()
            ToolStripButton7.Text = dsTable.Rows(0)("T42").ToString()
            ToolStripButton12.Text = dsTable.Rows(0)("T43").ToString()
            ToolStripButton16.Text = dsTable.Rows(0)("T44").ToString()
            ToolStripButton13.Text = dsTable.Rows(0)("T45").ToString()
            ToolStripButton22.Text = dsTable.Rows(0)("T46").ToString()
            ToolStripDropDownButton9.Text = dsTable.Rows(0)("T47").ToString()
            PageSetupToolStripMenuItem.Text = dsTable.Rows(0)("T48").ToString()
            PrintPreviewToolStripMenuItem1.Text = dsTable.Rows(0)("T49").ToString()
            PrintToolStripMenuItem1.Text = dsTable.Rows(0)("T50").ToString()
            ToolStripButton23.Text = dsTable.Rows(0)("T51").ToString()
            ToolStripButton24.Text = dsTable.Rows(0)("T52").ToString()
            ToolStripDropDownButton11.Text = dsTable.Rows(0)("T53").ToString()
            WebPageToolStripMenuItem.Text = dsTable.Rows(0)("T54").ToString()
            RichTextDocumentToolStripMenuItem1.Text = dsTable.Rows(0)("T55").ToString()
            ' Only TabPage1 and TabPage2 get captions from the table. Any other tab page keeps its
            ' current text.
            TabPage1.Text = dsTable.Rows(0)("T57").ToString()
            TabPage2.Text = dsTable.Rows(0)("T58").ToString()
            BackgroundColorToolStripMenuItem.Text = dsTable.Rows(0)("T60").ToString()
            GroupBox2Dic.Text = dsTable.Rows(0)("T62").ToString()
            TranslateToolStripMenuItem.Text = dsTable.Rows(0)("T64").ToString()
            UseWebBrowserToolStripMenuItem1.Text = dsTable.Rows(0)("T65").ToString()
            GroupBox3.Text = dsTable.Rows(0)("T68").ToString()
            WordWrapToolStripMenuItem.Text = dsTable.Rows(0)("T69").ToString()
            RightToLeftToolStripMenuItem.Text = dsTable.Rows(0)("T70").ToString()
            WordsCountToolStripMenuItem.Text = dsTable.Rows(0)("T71").ToString()
            ToolStripDropDownButton10.Text = dsTable.Rows(0)("T72").ToString()
            ToolStripDropDownButton11GoogleTranslate.Text = dsTable.Rows(0)("T74").ToString()
            ToolStripMenuItem10CacheDictionary.Text = dsTable.Rows(0)("T78").ToString()
            ToolStripMenuItem10.Text = dsTable.Rows(0)("T79").ToString()
            GoToolStripMenuItem.Text = dsTable.Rows(0)("T80").ToString()
            ReadSelectedTextToolStripMenuItem.Text = dsTable.Rows(0)("T81").ToString()
            ToolStripMenuItem9.Text = dsTable.Rows(0)("T82").ToString()
            CopySelectedTextToolStripMenuItem.Text = dsTable.Rows(0)("T83").ToString()
            ToolStripMenuItem9CloseTabPage.Text = dsTable.Rows(0)("T84").ToString()
            ToolStripMenuItem9Copy.Text = dsTable.Rows(0)("T85").ToString()
            ToolStripMenuItem9Cut.Text = dsTable.Rows(0)("T86").ToString()
            ToolStripMenuItem9Paste.Text = dsTable.Rows(0)("T87").ToString()
            ToolStripMenuItem9Picture.Text = dsTable.Rows(0)("T88").ToString()
            ToolStripMenuItem9Date.Text = dsTable.Rows(0)("T89").ToString()
            ToolStripMenuItem9Undo.Text = dsTable.Rows(0)("T90").ToString()
            ToolStripMenuItem9Redo.Text = dsTable.Rows(0)("T91").ToString()
            ToolStripMenuItem9Bullet.Text = dsTable.Rows(0)("T92").ToString()
            ToolStripMenuItem9FontStyle.Text = dsTable.Rows(0)("T93").ToString()
            ToolStripMenuItem9Color.Text = dsTable.Rows(0)("T94").ToString()
            ToolStripMenuItem1Typingandspeak.Text = dsTable.Rows(0)("T96").ToString()
            AudioWaveToTextToolStripMenuItem.Text = dsTable.Rows(0)("T97").ToString()
            TextFiletxtEncodingToolStripMenuItem.Text = dsTable.Rows(0)("T98").ToString()
            ToolStripMenuTTSXP.Text = dsTable.Rows(0)("T102").ToString()
            ToolStripMenutTTS7Vista.Text = dsTable.Rows(0)("T103").ToString()
            ToolStripMenuTTS64bit.Text = dsTable.Rows(0)("T104").ToString()
            ToolStripLabel1.Text = dsTable.Rows(0)("T105").ToString()
            ToolStripMenuItem1StartReadFromHere.Text = dsTable.Rows(0)("T106").ToString()
            ToolStripMenuItem1TypingEcho.Text = dsTable.Rows(0)("T107").ToString()
            ByLetterToolStripMenuItemByletter.Text = dsTable.Rows(0)("T108").ToString()
            SentencePressFullStopButtonToolStripMenuItem.Text = dsTable.Rows(0)("T109").ToString()
            ParagraphPressEnterKeyToolStripMenuItem.Text = dsTable.Rows(0)("T110").ToString()
            SpeakWhenTextMatchDictionaryToolStripMenuItem.Text = dsTable.Rows(0)("T111").ToString()
            SkipSingleCharactersToolStripMenuItem.Text = dsTable.Rows(0)("T112").ToString()
            RichTextDocumentWithDictionaryToolStripMenuItem.Text = dsTable.Rows(0)("T113").ToString()
            TestToolStripMenuItemDictationDefault.Text = dsTable.Rows(0)("T114").ToString()
            ToolStripMenuItemEnglishDictionary.Text = dsTable.Rows(0)("T115").ToString()
            GroupBox6.Text = dsTable.Rows(0)("T116").ToString()
            LeftToolStripMenuItem.Text = dsTable.Rows(0)("T117").ToString()
            AlignRightToolStripMenuItem.Text = dsTable.Rows(0)("T118").ToString()
            AlignCenterToolStripMenuItem.Text = dsTable.Rows(0)("T119").ToString()
            XPSDocumentToolStripMenuItem.Text = dsTable.Rows(0)("T120").ToString()
            ToolStripMenuItem1eBookNew.Text = dsTable.Rows(0)("T121").ToString()
            ToolStripMenuItem1eBookNewItem.Text = dsTable.Rows(0)("T122").ToString()
            AddCurrentOpenDocumentToolStripMenuItem.Text = dsTable.Rows(0)("T123").ToString()
            ToolStripMenuItem1RemoveResource.Text = dsTable.Rows(0)("T124").ToString()
            ToolStripMenuItem1EditResourceName.Text = dsTable.Rows(0)("T125").ToString()
            ToolStripButton6nextpage.Text = dsTable.Rows(0)("T126").ToString()
            ToolStripButton6PreviousPage.Text = dsTable.Rows(0)("T127").ToString()
            ' T128 is the last key read. If any column before it is missing, the ArgumentException
            ' stops the sequence there. Controls already assigned keep the new language, later
            ' ones keep the old text, and the message box reports the column.
            ToolStripDropDownButton12.Text = dsTable.Rows(0)("T128").ToString()
        Catch ex As Exception
            ' The failure is shown to the user instead of being swallowed, unlike in the combo box
            ' handler.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the same language key that the combo box handler computes, for use elsewhere. For
    ''' example, "german - Deutsch" gives "german". If nothing is selected, SelectedItem.ToString
    ''' throws, the catch keeps the initial value, and "english" is returned.
    ''' </summary>
    Public Function GetRegionSelectedID() As String
        Dim RegionID As String = "english"
        Try
            Dim RegionString As String = ToolStripComboBox2localization.SelectedItem.ToString
            If (RegionString.IndexOf("-") <> -1) Then
                RegionID = RegionString.Split("-"c)(0).Trim
            Else
                RegionID = RegionString
            End If
        Catch ex As Exception

        End Try
        Return RegionID

    End Function


#Region "Form1 Doc Scanner Wizard Maga Jet UI."

    ''' <summary>
    ''' Lets the user pick one .wav file and starts transcription only on OK. Cancel leaves
    ''' waveTranscribeAudioFile and any running transcription untouched.
    ''' </summary>
    Private Sub AudioWaveToTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioWaveToTextToolStripMenuItem.Click
        Try
            Dim openWaveFile As New OpenFileDialog
            With openWaveFile
                .DefaultExt = ".wav"
                .Filter = "Wave files (.wav)|*.wav"
                .FilterIndex = 1
            End With

            ' Show the Dialog.
            ' If the user clicked OK in the dialog and
            ' a .wav file was selected, open it.
            If openWaveFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The path must be stored before the call, because TranscribeWavAudioFile reads it
                ' from this field and takes no parameter.
                waveTranscribeAudioFile = openWaveFile.FileName
                TranscribeWavAudioFile()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts asynchronous dictation over the file in waveTranscribeAudioFile. Each call builds a
    ''' new recognizer, file stream, context and grammar, replacing the form fields that
    ''' OnAudioStreamEnd later uses. Results do not come back from this method. They arrive through
    ''' the context's Hypothesis, Recognition and EndStream events after it returns.
    ''' </summary>
    Public Sub TranscribeWavAudioFile()
        Dim audiofile As String
        Try
            ToolStripLabel7StatueText.Text = "Progress wave .."
            audiofile = waveTranscribeAudioFile

            ' An in-process recognizer is used because its AudioInputStream can be set to a file,
            ' unlike a shared recognizer that listens to the system audio input.
            SpeechRecognizer = New SpeechLib.SpInprocRecognizer()
            fileStream = New SpeechLib.SpFileStream()

            fileStream.Open(audiofile, SpeechLib.SpeechStreamFileMode.SSFMOpenForRead, True)
            ' The recognizer reads audio from the opened wave file instead of a device, so the
            ' dictation below transcribes the file contents.
            SpeechRecognizer.AudioInputStream = fileStream

            ' Assigning the WithEvents field here connects the three event handlers to this
            ' context. Without it, recognized text would never reach the document.
            speechRecoContext = SpeechRecognizer.CreateRecoContext
            ' A grammar with id 1 is created on the new context. DictationLoad with no arguments
            ' loads the default dictation topic, which must happen before dictation can be
            ' activated.
            grammar = speechRecoContext.CreateGrammar(1)
            grammar.DictationLoad()
        Catch ex As Exception

        End Try
        ' Activation is kept in its own Try that catches only COMException. Any other exception,
        ' such as a NullReferenceException when grammar is still Nothing after a failure above,
        ' leaves this method and is absorbed by the menu click's catch.
        Try
            ' Activating dictation is what starts recognition over the file stream.
            grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSActive)

        Catch ex As System.Runtime.InteropServices.COMException

        End Try
        ' Set as soon as activation returns, while recognition is still running. The finish is
        ' shown by the "Done." written in OnAudioStreamEnd.
        ToolStripLabel7StatueText.Text = "ready"
    End Sub

    ''' <summary>
    ''' Shows interim guesses while recognition runs. Each element's display text is written to the
    ''' status label in turn, then replaced by "Done.", so after the handler only "Done." remains
    ''' visible. The SyncLock on the form serializes this with any other code that locks the same
    ''' form.
    ''' </summary>
    Public Sub OnHypothesis(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal Result As SpeechLib.ISpeechRecoResult) Handles speechRecoContext.Hypothesis
        SyncLock Me
            Dim recoPhrase As SpeechLib.ISpeechPhraseInfo = Result.PhraseInfo

            For Each element As SpeechLib.ISpeechPhraseElement In recoPhrase.Elements
                ToolStripLabel7StatueText.Text = element.DisplayText
            Next

            ToolStripLabel7StatueText.Text = "Done."
        End SyncLock
    End Sub
    ''' <summary>
    ''' Receives each final phrase and appends it to the document. GetText(0, -1, True) returns all
    ''' elements from the first one, with replacements applied. The selected tab's first child
    ''' control must be a RichTextBox; otherwise DirectCast throws, and there is no catch in this
    ''' handler.
    ''' </summary>
    Private Sub OnRecognition(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal RecognitionType As SpeechLib.SpeechRecognitionType, ByVal Result As SpeechLib.ISpeechRecoResult) Handles speechRecoContext.Recognition
        Dim recoPhrase As SpeechLib.ISpeechPhraseInfo = Result.PhraseInfo
        Dim currentText As String = recoPhrase.GetText(0, -1, True)
        ' TabControl1.Controls holds the tab pages in tab order, so indexing it by SelectedIndex
        ' gets the visible page. A SelectedIndex of -1 would make this indexing throw.
        Dim ctab As TabPage = DirectCast(TabControl1.Controls(TabControl1.SelectedIndex), TabPage)
        Dim activeWindowTextbox As RichTextBox = DirectCast(ctab.Controls(0), RichTextBox)
        ' Each phrase is followed by one space, so "hello" then "world" gives "hello world ".
        activeWindowTextbox.AppendText(currentText & " ")
    End Sub
    ''' <summary>
    ''' Runs when the recognizer reaches the end of the file stream. It releases whatever grammar
    ''' and fileStream the fields hold at that moment, so a new transcription started before this
    ''' fires would have its objects released instead of the older ones.
    ''' </summary>
    Private Sub OnAudioStreamEnd(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal StreamReleased As Boolean) Handles speechRecoContext.EndStream
        ' Dictation is deactivated before DictationUnload removes the loaded topic from the
        ' grammar.
        grammar.DictationSetState(SpeechLib.SpeechRuleState.SGDSInactive)
        grammar.DictationUnload()
        ' The wave file is closed, so it is not held until the next run.
        fileStream.Close()
        ToolStripLabel7StatueText.Text = "Done."
    End Sub

    ''' <summary>
    ''' Flips the item's check mark on each click, and the check mark itself is the stored setting.
    ''' Only Checked and Unchecked are handled, so an item in the Indeterminate state stays
    ''' Indeterminate. Exceptions are swallowed, for example when the sender is not a
    ''' ToolStripMenuItem.
    ''' </summary>
    Private Sub ParagraphPressEnterKeyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParagraphPressEnterKeyToolStripMenuItem.Click
        Try
            Select Case CType(sender, ToolStripMenuItem).CheckState
                Case CheckState.Checked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Unchecked
                Case CheckState.Unchecked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Checked
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same two-state flip as the paragraph option, with no effect on other items.
    ''' </summary>
    Private Sub SentencePressFullStopButtonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SentencePressFullStopButtonToolStripMenuItem.Click
        Try
            Select Case CType(sender, ToolStripMenuItem).CheckState
                Case CheckState.Checked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Unchecked
                Case CheckState.Unchecked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Checked
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same two-state flip, applied to the by-letter option only.
    ''' </summary>
    Private Sub ByLetterToolStripMenuItemByletter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByLetterToolStripMenuItemByletter.Click
        Try
            Select Case CType(sender, ToolStripMenuItem).CheckState
                Case CheckState.Checked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Unchecked
                Case CheckState.Unchecked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Checked
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Keeps this item and ToolStripMenuItem1Typingandspeak opposite after each click, and sets the
    ''' two dictionary options to match this item. Example: if this item is unchecked, a click
    ''' checks it, unchecks typing-and-speak, and checks both speak-when-match and
    ''' skip-single-characters. A second click reverses all four.
    ''' </summary>
    Private Sub EnableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableToolStripMenuItem.Click
        Try
            Select Case CType(sender, ToolStripMenuItem).CheckState
                Case CheckState.Checked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Unchecked
                    ToolStripMenuItem1Typingandspeak.CheckState = CheckState.Checked
                    SpeakWhenTextMatchDictionaryToolStripMenuItem.CheckState = CheckState.Unchecked
                    SkipSingleCharactersToolStripMenuItem.CheckState = CheckState.Unchecked

                Case CheckState.Unchecked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Checked
                    ToolStripMenuItem1Typingandspeak.CheckState = CheckState.Unchecked
                    SpeakWhenTextMatchDictionaryToolStripMenuItem.CheckState = CheckState.Checked
                    SkipSingleCharactersToolStripMenuItem.CheckState = CheckState.Checked
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A plain flip with no link back to EnableToolStripMenuItem, so checking it here can leave
    ''' both items checked.
    ''' </summary>
    Private Sub ToolStripMenuItem1Typingandspeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1Typingandspeak.Click
        Try
            Select Case CType(sender, ToolStripMenuItem).CheckState
                Case CheckState.Checked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Unchecked

                Case CheckState.Unchecked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Checked
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checking speak-when-match also checks skip-single-characters. Unchecking it leaves
    ''' skip-single-characters in whatever state it already had.
    ''' </summary>
    Private Sub SpeakWhenTextMatchDictionaryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeakWhenTextMatchDictionaryToolStripMenuItem.Click
        Try
            Select Case CType(sender, ToolStripMenuItem).CheckState
                Case CheckState.Checked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Unchecked

                Case CheckState.Unchecked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Checked
                    SkipSingleCharactersToolStripMenuItem.CheckState = CheckState.Checked
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A plain flip. It can clear skip-single-characters while speak-when-match stays checked,
    ''' undoing the pairing set by the two handlers above.
    ''' </summary>
    Private Sub SkipSingleCharactersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SkipSingleCharactersToolStripMenuItem.Click
        Try
            Select Case CType(sender, ToolStripMenuItem).CheckState
                Case CheckState.Checked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Unchecked

                Case CheckState.Unchecked
                    CType(sender, ToolStripMenuItem).CheckState = CheckState.Checked

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the split button's tooltip from the chosen voice entry. For example, an item reading
    ''' "Voice A" gives "Read Result: TTS : Voice A". If the selection is cleared, SelectedIndex is
    ''' -1, Items(-1) throws, the exception is swallowed and the previous tooltip remains.
    ''' </summary>
    Private Sub TTS2ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTS2ToolStripComboBox2.SelectedIndexChanged
        Try
            ToolStripSplitButton1.ToolTipText = "Read Result: TTS : " & TTS2ToolStripComboBox2.Items(TTS2ToolStripComboBox2.SelectedIndex).ToString
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
