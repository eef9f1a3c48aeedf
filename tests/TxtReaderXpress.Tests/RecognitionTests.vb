Imports System.Linq
Imports TxtReaderXpress

''' <summary>
''' Audio to text: a WAV file through the recognizer menu and through the Wave Audio File To Text
''' dialog, live dictation and the Voice to Text dialog with the microphone stand-in
''' (SPEECH_MICROPHONE_WAV). pocketsphinx on espeak-ng's voice is rough, so only "hello world" is
''' asked of it.
''' </summary>
<Collection("Form1")>
Public Class RecognitionTests

    ''' <summary>A WAV of the sentence spoken by espeak-ng.</summary>
    Private Shared Function Speech(ByVal sentence As String) As String
        ' A random name gives each call its own file, so tests do not overwrite each other's
        ' audio.
        Dim wav As String = Path.Combine(Path.GetTempPath, Path.GetRandomFileName & ".wav")
        ' The -v option picks the en-us voice, -s sets 140 words per minute, and -w writes to the
        ' file instead of playing aloud. The quotes allow spaces in the path and sentence.
        ' WaitForExit ensures the WAV is complete before it is used.
        Process.Start(New ProcessStartInfo("espeak-ng", "-v en-us -s 140 -w """ & wav & """ """ & sentence & """") With {.UseShellExecute = False}).WaitForExit()
        Return wav
    End Function

    ''' <summary>Lets the program run until the condition holds, for at most 30 seconds.</summary>
    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim until As Date = Date.Now.AddSeconds(30)
        ' On timeout the loop simply ends, so the assertions that follow report the failure.
        Do Until condition() OrElse Date.Now > until
            ' DoEvents runs the form's queued messages and timers on this thread while waiting.
            ' The 20 ms sleep keeps the loop from spinning.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Function NewRichTextTab(ByVal f As Form1) As RichTextBox
        f.RichTextDocumentToolStripMenuItem1.PerformClick()
        Return SelectedRichText(f)
    End Function

    Private Shared Function SelectedRichText(ByVal f As Form1) As RichTextBox
        ' This assumes the selected tab's first control is a RichTextBox. DirectCast throws if it
        ' is not.
        Return DirectCast(f.TabControl1.SelectedTab.Controls(0), RichTextBox)
    End Function

    ''' <summary>Runs the job with the microphone stand-in hearing "hello world".</summary>
    Private Shared Sub WithMicrophone(ByVal job As Action(Of Form1))
        ' A fresh WAV is spoken for each call, and the variable is set before the form starts.
        Environment.SetEnvironmentVariable("SPEECH_MICROPHONE_WAV", Speech("hello world"))
        Try
            ResourceTests.WithDemo(job)
        Finally
            ' The variable is cleared even if the job fails, so later tests that run without it do
            ' not pick it up.
            Environment.SetEnvironmentVariable("SPEECH_MICROPHONE_WAV", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub WaveFileFromTheRecognizerMenuGoesIntoTheDocument()
        Dim wav As String = Speech("hello world")
        ResourceTests.WithDemo(Sub(f)
                                    Dim rtb As RichTextBox = NewRichTextTab(f)
                                    ' Mono's open dialog: type the path as the file name, then Open.
                                    ResourceTests.Answer(Sub(d)
                                                             ' "GetType Is" excludes controls derived from
                                                             ' ComboBox. Of the plain ones, the one still empty
                                                             ' is taken as the file-name box.
                                                             d.Controls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.Text = "").Text = wav
                                                             ResourceTests.Press(d, "Open")
                                                         End Sub)
                                    ' The dialog answer is registered before the click, because
                                    ' the click opens the dialog.
                                    f.AudioWaveToTextToolStripMenuItem.PerformClick()
                                    WaitFor(Function() rtb.Text.Contains("hello"))
                                    ' Recognized words are appended, each followed by a space,
                                    ' hence "hello world " with its trailing space.
                                    Assert.Contains("hello world ", rtb.Text)
                                    Assert.Equal("Done.", f.ToolStripLabel7StatueText.Text)
                                End Sub)
    End Sub

    <Fact>
    Public Sub WaveToTextDialogTranscribesAndOpensTheText()
        Dim wav As String = Speech("hello world")
        ' These are filled inside the dialog handler and asserted only after the dialog has
        ' returned to the form.
        Dim checkPanelOpen As Boolean
        Dim checkedWords As Integer
        ResourceTests.WithDemo(Sub(f)
                                    ResourceTests.Answer(Sub(d)
                                                             Dim w As WaveToTextDialog1 = DirectCast(d, WaveToTextDialog1)
                                                             ' Label2 holds the file to transcribe, and Button2
                                                             ' starts processing it.
                                                             w.Label2.Text = wav
                                                             w.Button2.PerformClick()
                                                             WaitFor(Function() w.RichTextBox1.Text.Contains("hello"))
                                                             checkPanelOpen = Not w.SplitContainer1.Panel2Collapsed AndAlso w.GroupBox2.Enabled
                                                             ' Start Checking needs the word list that processing began to load.
                                                             Dim dic As ArrayList = DirectCast(GetType(WaveToTextDialog1).GetField("EnglishDic", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(w), ArrayList)
                                                             WaitFor(Function() dic.Count > 0)
                                                             ' If the list is still empty after 30 seconds, the
                                                             ' check is skipped and checkedWords stays 0, which
                                                             ' fails at 303.
                                                             If dic.Count > 0 Then w.Button3.PerformClick()
                                                             checkedWords = w.ListBox1EnglishWord.Items.Count
                                                             w.OK_Button.PerformClick()
                                                         End Sub)
                                    ' ToolStripMenuItem7 opens the dialog. OK then puts its text
                                    ' into the selected rich-text tab checked below.
                                    f.ToolStripMenuItem7.PerformClick()
                                    Assert.Contains("hello world", SelectedRichText(f).Text)
                                    Assert.True(checkPanelOpen)
                                    Assert.True(checkedWords > 0)
                                End Sub)
    End Sub

    <Fact>
    Public Sub SpellingCheckKeepsAWordThatOnlyBeginsAListWord()
        Dim checkedText As String = Nothing
        Using w As New WaveToTextDialog1
            ' The Shown handler runs once the modal dialog is up. Its Close ends ShowDialog, and
            ' Using then disposes the form.
            AddHandler w.Shown, Sub()
                                    ' As processing a file does: the check panel opens and the word list loads.
                                    w.GroupBox2.Enabled = True
                                    w.SplitContainer1.Panel2Collapsed = False
                                    ' The word list is loaded here synchronously, so the check at
                                    ' 317 has it.
                                    w.LoadTheDicData()
                                    ' "wor" is the beginning of a list word and must survive the
                                    ' check.
                                    w.RichTextBox1.Text = "hello wor"
                                    w.Button3.PerformClick()
                                    checkedText = w.RichTextBox1.Text
                                    w.Close()
                                End Sub
            w.ShowDialog()
        End Using
        ' "wor" is not in the word list, though "word" is.
        Assert.Equal("hello wor", checkedText.Trim)
    End Sub

    <Fact>
    Public Sub DictationFromTheMicrophoneAppendsToTheRichTextTab()
        WithMicrophone(Sub(f)
                           Dim rtb As RichTextBox = NewRichTextTab(f)
                           rtb.Text = "Dictated:"
                           ' PerformButtonClick runs the split button's main part, which starts
                           ' dictation. ToolStripButton29 then stops it.
                           f.ToolStripSplitButtonRecognition.PerformButtonClick()
                           WaitFor(Function() rtb.Text.Contains("hello"))
                           f.ToolStripButton29.PerformClick()
                           ' Dictated text is appended directly after the existing text with no
                           ' separator. The button is enabled again once dictation stops.
                           Assert.StartsWith("Dictated:hello world ", rtb.Text)
                           Assert.True(f.ToolStripSplitButtonRecognition.Enabled)
                       End Sub)
    End Sub

    <Fact>
    Public Sub DictationWithTheSelectedDictionaryTypesOnlyItsWords()
        WithMicrophone(Sub(f)
                           Dim rtb As RichTextBox = NewRichTextTab(f)
                           ' A dialog shown by the menu click is closed unanswered.
                           ResourceTests.Answer(Sub(m) m.Close())
                           f.ToolStripMenuItemEnglishDictionary.PerformClick()
                           ' A start that fails shows its error modally: closed here, so the test fails rather than waits.
                           Using guard As New Timer With {.Interval = 500, .Enabled = True}
                               AddHandler guard.Tick, Sub() Application.OpenForms.OfType(Of Form).Where(Function(m) m.Modal).ToList.ForEach(Sub(m) m.Close())
                               f.ToolStripSplitButtonRecognition.PerformButtonClick()
                           End Using
                           ' Any text is awaited rather than "hello", because words outside the
                           ' selected list may not be produced.
                           WaitFor(Function() rtb.TextLength > 0)
                           f.ToolStripButton29.PerformClick()
                           Dim words As String() = File.ReadAllLines(Path.Combine(Application.StartupPath, "dictionaries", "English", "English Word List.txt"))
                           ' NotEmpty keeps Assert.All from passing on no words. Each word must
                           ' match a whole line of the list file.
                           Assert.NotEmpty(rtb.Text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
                           Assert.All(rtb.Text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries), Sub(w) Assert.Contains(w, words))
                       End Sub)
    End Sub

    <Fact>
    Public Sub VoiceToTextDialogTakesDictationAndOpensTheText()
        WithMicrophone(Sub(f)
                           ResourceTests.Answer(Sub(d)
                                                    Dim v As VoiceToTextDialog1 = DirectCast(d, VoiceToTextDialog1)
                                                    ' Button1 starts listening in the dialog. OK hands
                                                    ' the text to the form, and ToolStripMenuItem8 is
                                                    ' what opens the dialog.
                                                    v.Button1.PerformClick()
                                                    WaitFor(Function() v.RichTextBox1.Text.Contains("hello"))
                                                    v.OK_Button.PerformClick()
                                                End Sub)
                           f.ToolStripMenuItem8.PerformClick()
                           Assert.Contains("hello world", SelectedRichText(f).Text)
                       End Sub)
    End Sub

    <Fact>
    Public Sub SpokenTextKeepsTheFormattingOfTheDocument()
        ResourceTests.WithDemo(Sub(f)
                                    Dim rtb As RichTextBox = NewRichTextTab(f)
                                    rtb.Text = "Bold"
                                    rtb.SelectAll()
                                    rtb.SelectionFont = New Font(rtb.Font, FontStyle.Bold)
                                    ' Spoken text is inserted after "Bold" with a trailing space,
                                    ' and "pc enter" becomes a line break.
                                    f.VoiceText("hello")
                                    f.VoiceText("pc enter")
                                    ' The carriage returns are removed so that only the newline is
                                    ' compared.
                                    Assert.Equal("Boldhello " & vbLf, rtb.Text.Replace(vbCr, ""))
                                    ' The first four characters must still be bold after the
                                    ' insertion.
                                    rtb.Select(0, 4)
                                    Assert.True(rtb.SelectionFont.Bold)
                                End Sub)
    End Sub

    <Fact>
    Public Sub SpokenPcCommandsEditTheDocumentOnlyAsWholePhrases()
        ResourceTests.WithDemo(Sub(f)
                                    Dim rtb As RichTextBox = NewRichTextTab(f)
                                    ' Worked through: "Hello" becomes "hello ". "PC Enter" matches
                                    ' case-insensitively and adds a line break, "pc space" adds a
                                    ' space and "pc tab" adds a tab. "pc enter please" is not a
                                    ' whole command, so it is typed as "pc enter please ".
                                    For Each phrase In {"Hello", "PC Enter", "pc space", "pc tab", "pc enter please"}
                                        f.VoiceText(phrase)
                                    Next
                                    Assert.Equal("hello " & vbLf & " " & vbTab & "pc enter please ", rtb.Text.Replace(vbCr, ""))
                                    ' The caret must end at the end of the text, ready for the
                                    ' next phrase.
                                    Assert.Equal(rtb.TextLength, rtb.SelectionStart)
                                End Sub)
    End Sub

End Class
