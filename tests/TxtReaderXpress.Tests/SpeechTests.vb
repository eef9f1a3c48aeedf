Imports System.Linq
Imports System.Reflection
Imports TxtReaderXpress

''' <summary>
''' Reading aloud through System.Speech (here the espeak-ng stand-in): reading a rich-text tab with
''' the words highlighted, pause, resume and stop, reading from the caret, rate and voice, typing
''' echo, the result text and word lists, and Save Text To Audio Books.
''' </summary>
Public Class SpeechTests

    ''' <summary>Pumps Form1's messages until done() holds or ms pass.</summary>
    Private Shared Function Pump(ByVal done As Func(Of Boolean), Optional ByVal ms As Integer = 8000) As Boolean
        ' Polls every 5 ms and calls DoEvents, so the form's timers and speech events run on this
        ' thread while the test waits. Returns a final done(), so a condition that becomes true
        ' just at the time limit still counts.
        Dim sw As Stopwatch = Stopwatch.StartNew
        Do Until done() OrElse sw.ElapsedMilliseconds > ms
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Return done()
    End Function

    ''' <summary>Starts Form1, answers its trial check with Cancel (the one-hour demo, as a user
    ''' without a key does) and runs the job on a new rich-text tab holding text.</summary>
    Private Shared Sub WithDocument(ByVal text As String, ByVal job As Action(Of Form1, RichTextBox))
        ResourceTests.WithForm1(Sub(f)
                                    ' Unlike WithDemo, Timer_auth keeps running here. The form
                                    ' raises its own trial check, and the test waits up to 6 s for
                                    ' Cancel to start Timer_demo.
                                    ResourceTests.Answer(Sub(d) DirectCast(d, demo_startup).Cancel_Button.PerformClick())
                                    Assert.True(Pump(Function() f.Timer_demo.Enabled, 6000))
                                    f.RichTextDocumentToolStripMenuItem1.PerformClick()
                                    ' The new rich-text tab is expected to hold its RichTextBox as
                                    ' its first control.
                                    Dim rtf As RichTextBox = DirectCast(f.TabControl1.SelectedTab.Controls(0), RichTextBox)
                                    rtf.Text = text
                                    ' Leaves the caret at the end of the text.
                                    ' FasterRateReadsTheSameTextSooner puts the caret back here
                                    ' before its second read.
                                    rtf.Select(text.Length, 0)
                                    job(f, rtf)
                                End Sub)
    End Sub

    ''' <summary>Reads the document with Read and returns the words highlighted in it, in turn.</summary>
    Private Shared Function ReadAll(ByVal f As Form1, ByVal rtf As RichTextBox) As List(Of String)
        ' Samples the selection on every pump. A word is recorded when the selection is non-empty
        ' and differs from the last recorded word, so consecutive identical highlights collapse
        ' into one. For "One two three." the result is {"One","two","three"}; the period is never
        ' recorded as its own highlight.
        Dim words As New List(Of String)
        f.ToolStripButton3.PerformClick()
        ' Waiting for Read (ToolStripButton3) to disable first keeps the next loop from ending at
        ' once, since the button is still enabled right after the click.
        Assert.True(Pump(Function() Not f.ToolStripButton3.Enabled))
        Assert.True(Pump(Function()
                             If rtf.SelectionLength > 0 AndAlso (words.Count = 0 OrElse words.Last <> rtf.SelectedText) Then words.Add(rtf.SelectedText)
                             Return f.ToolStripButton3.Enabled
                         End Function))
        Return words
    End Function

    ''' <summary>Starts Read, pauses it once "two" is highlighted and waits until Resume is offered.</summary>
    Private Shared Sub ReadAndPauseAtTwo(ByVal f As Form1, ByVal rtf As RichTextBox)
        ' ToolStripButton3 is Read, ToolStripButton4 is Pause and ToolStripButton19 is Resume.
        ' Resume becoming enabled is taken as the sign that the pause has taken effect.
        f.ToolStripButton3.PerformClick()
        Assert.True(Pump(Function() rtf.SelectedText = "two"))
        f.ToolStripButton4.PerformClick()
        Assert.True(Pump(Function() f.ToolStripButton19.Enabled))
    End Sub

    Private Shared Sub Key(ByVal rtf As RichTextBox, ByVal c As Char)
        ' OnKeyPress is protected; invoking it by reflection runs the form's KeyPress handlers
        ' without real keyboard input.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(rtf, New Object() {New KeyPressEventArgs(c)})
    End Sub

    <Fact>
    Public Sub ReadHighlightsEachWordInTurnAndEndsReady()
        WithDocument("One two three.", Sub(f, rtf)
                                           Dim pauseOffered As Boolean = False
                                           ' The flag latches to True once Pause has been enabled
                                           ' at any point during the read. The test can then check
                                           ' both that Pause was offered and that it is disabled
                                           ' afterwards.
                                           AddHandler f.ToolStripButton4.EnabledChanged, Sub() pauseOffered = pauseOffered Or f.ToolStripButton4.Enabled
                                           Assert.Equal({"One", "two", "three"}, ReadAll(f, rtf))
                                           Assert.True(pauseOffered)
                                           Assert.False(f.ToolStripButton4.Enabled)
                                           ' After the read, the sentence box holds the text that
                                           ' was read and the status label shows "Ready".
                                           Assert.Equal("One two three.", f.RichTextBox1Sentence.Text)
                                           Assert.Equal("Ready", f.ToolStripLabel7StatueText.Text)
                                       End Sub)
    End Sub

    <Fact>
    Public Sub PauseHoldsTheWordResumeGoesOnAndStopEndsTheRead()
        WithDocument("One two three four five six seven eight nine ten.", Sub(f, rtf)
                                                                                 ReadAndPauseAtTwo(f, rtf)
                                                                                 Dim held As String = rtf.SelectedText
                                                                                 ' Waits 700 ms with a condition that never holds, to
                                                                                 ' show that the highlighted word does not move while
                                                                                 ' paused.
                                                                                 Pump(Function() False, 700)
                                                                                 Assert.Equal(held, rtf.SelectedText)
                                                                                 f.ToolStripButton19.PerformClick()
                                                                                 Assert.True(Pump(Function() rtf.SelectedText <> held))
                                                                                 f.ToolStripButton5.PerformClick()
                                                                                 ' ToolStripButton5 is Stop. Read must be enabled
                                                                                 ' again within 1 s, and the highlight must not have
                                                                                 ' reached the last word, "ten".
                                                                                 Assert.True(Pump(Function() f.ToolStripButton3.Enabled, 1000))
                                                                                 Assert.NotEqual("ten", rtf.SelectedText)
                                                                             End Sub)
    End Sub

    <Fact>
    Public Sub StartReadFromHereReadsFromTheCaret()
        WithDocument("Alpha beta gamma.", Sub(f, rtf)
                                              ' Offset 6 is the start of "beta": "Alpha" is five
                                              ' characters plus one space.
                                              rtf.Select(6, 0)
                                              f.ToolStripMenuItem1StartReadFromHere.PerformClick()
                                              ' The length bounds wait for a single word to be
                                              ' highlighted rather than some longer selection.
                                              Assert.True(Pump(Function() rtf.SelectionLength > 0 AndAlso rtf.SelectionLength < 10))
                                              Assert.Equal(6, rtf.SelectionStart)
                                              Assert.Equal("beta", rtf.SelectedText)
                                              ' Reading from the caret puts the text from the
                                              ' caret to the end, "beta gamma.", in the sentence
                                              ' box.
                                              Assert.Equal("beta gamma.", f.RichTextBox1Sentence.Text)
                                          End Sub)
    End Sub

    <Fact>
    Public Sub FasterRateReadsTheSameTextSooner()
        WithDocument("One two three.", Sub(f, rtf)
                                           ' Twelve clicks of ToolStripButton18 bring the rate to
                                           ' -10, the lowest value shown. Twenty-two clicks of
                                           ' ToolStripButton17 then go from -10 to 10, which is
                                           ' twenty steps plus two more. The range -10 to 10
                                           ' matches SpeechSynthesizer.Rate.
                                           For i As Integer = 1 To 12
                                               f.ToolStripButton18.PerformClick()
                                           Next
                                           Assert.Equal("-10", f.speedToolStripLabel9.Text)
                                           Dim sw As Stopwatch = Stopwatch.StartNew
                                           ReadAll(f, rtf)
                                           Dim slow As Long = sw.ElapsedMilliseconds
                                           For i As Integer = 1 To 22
                                               f.ToolStripButton17.PerformClick()
                                           Next
                                           Assert.Equal("10", f.speedToolStripLabel9.Text)
                                           rtf.Select(rtf.TextLength, 0)
                                           sw.Restart()
                                           Assert.Equal({"One", "two", "three"}, ReadAll(f, rtf))
                                           ' The read at rate 10 must take less than half the time
                                           ' of the read at rate -10.
                                           Assert.True(sw.ElapsedMilliseconds * 2 < slow, sw.ElapsedMilliseconds & " ms at 10, " & slow & " ms at -10")
                                       End Sub)
    End Sub

    <Fact>
    Public Sub VoiceChoiceReachesTheResultReaderAndReads()
        WithDocument("One two.", Sub(f, rtf)
                                     ' The voice list is the ComboBox hosted in the tool-strip
                                     ' combo. Its default is "English (Great Britain)".
                                     Dim voices As ComboBox = f.ToolStripSpWhileTypeComboBox2.ComboBox
                                     Assert.True(voices.Items.Count > 10)
                                     Assert.Equal("English (Great Britain)", voices.Text)
                                     ' Choosing "German" here also sets the result reader's combo
                                     ' (TTS2) and the split button's tooltip.
                                     voices.SelectedItem = "German"
                                     Assert.Equal("German", f.TTS2ToolStripComboBox2.Text)
                                     Assert.Equal("Read Result: TTS : German", f.ToolStripSplitButton1.ToolTipText)
                                     Assert.Equal({"One", "two"}, ReadAll(f, rtf))
                                 End Sub)
    End Sub

    <Fact>
    Public Sub TypingEchoSpeaksTheWordTheLetterAndTheParagraph()
        WithDocument("First line." & vbLf & "hello", Sub(f, rtf)
                                                         ' Turns on typing echo. The status label then starts
                                                         ' with the spoken text followed by " :".
                                                         f.EnableToolStripMenuItem.PerformClick()
                                                         ' A space after "hello" speaks that word.
                                                         Key(rtf, " "c)
                                                         Assert.True(Pump(Function() f.ToolStripLabel7StatueText.Text.StartsWith("hello :")))
                                                         rtf.AppendText(" there")
                                                         ' Enter (character 13) speaks the current line only:
                                                         ' the sentence box holds "hello there", not "First
                                                         ' line.".
                                                         Key(rtf, ChrW(13))
                                                         Assert.Equal("hello there", f.RichTextBox1Sentence.Text)
                                                         Assert.True(Pump(Function() f.ToolStripLabel7StatueText.Text.StartsWith("there :")))
                                                         ' Switches echo to single letters, so typing "k"
                                                         ' speaks "k".
                                                         f.ByLetterToolStripMenuItemByletter.PerformClick()
                                                         Key(rtf, "k"c)
                                                         Assert.True(Pump(Function() f.ToolStripLabel7StatueText.Text.StartsWith("k :")))
                                                     End Sub)
    End Sub

    <Fact>
    Public Sub SecondSpaceDoesNotRepeatTheWord()
        WithDocument("zorblat", Sub(f, rtf)
                                  ' A key-up for O is raised first, before the space, as when
                                  ' typing the word.
                                  GetType(Control).GetMethod("OnKeyUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(rtf, New Object() {New KeyEventArgs(Keys.O)})
                                  Key(rtf, " "c)
                                  Assert.Equal("zorblat", f.RichTextBox1Sentence.Text)
                                  rtf.AppendText(" ")
                                  Key(rtf, " "c)
                                  ' A second space with no new word since the last one speaks
                                  ' nothing, so the sentence box is empty.
                                  Assert.Equal("", f.RichTextBox1Sentence.Text)
                              End Sub)
    End Sub

    <Fact>
    Public Sub TypingAndSpeakSpeaksOnlyTheAddedTextWithTheTypingVoice()
        WithDocument("Hello", Sub(f, rtf)
                                  f.EnableToolStripMenuItem.PerformClick()
                                  ' The first RichTextChanged call takes "Hello" as the known
                                  ' text; only text added after it is spoken.
                                  f.RichTextChanged(rtf, EventArgs.Empty)
                                  rtf.AppendText(" world")
                                  rtf.Select(rtf.TextLength, 0)
                                  f.RichTextChanged(rtf, EventArgs.Empty)
                                  ' Only the appended " world" is spoken, with its leading space
                                  ' kept in the sentence box. The caret stays at the end of the
                                  ' text.
                                  Assert.Equal(" world", f.RichTextBox1Sentence.Text)
                                  Assert.True(Pump(Function() f.ToolStripLabel7StatueText.Text.StartsWith("world :")))
                                  Assert.Equal(rtf.TextLength, rtf.SelectionStart)
                                  rtf.Select(rtf.TextLength - 1, 1)
                                  rtf.SelectedText = ""
                                  ' Deleting a character adds no text, so nothing is spoken and
                                  ' the sentence box is empty.
                                  f.RichTextChanged(rtf, EventArgs.Empty)
                                  Assert.Equal("", f.RichTextBox1Sentence.Text)
                              End Sub)
    End Sub

    <Fact>
    Public Sub StopWhileAReadIsPausedEndsItSoTheNextReadSpeaks()
        WithDocument("One two three four five six seven eight nine ten.", Sub(f, rtf)
                                                                                 ReadAndPauseAtTwo(f, rtf)
                                                                                 ' Reading the result box while paused offers Stop.
                                                                                 f.ToolStripTextBox1Result.Text = "one two three four five six seven eight"
                                                                                 ' PerformButtonClick clicks the split button's main
                                                                                 ' part, which reads the result text, rather than
                                                                                 ' opening its drop-down.
                                                                                 f.ToolStripSplitButton1.PerformButtonClick()
                                                                                 Assert.True(Pump(Function() f.ToolStripButton5.Enabled))
                                                                                 f.ToolStripButton5.PerformClick()
                                                                                 Assert.True(Pump(Function() f.ToolStripButton3.Enabled))
                                                                                 rtf.Select(0, 0)
                                                                                 ' With the caret at the start, a new Read must
                                                                                 ' highlight "One", showing that the paused read did
                                                                                 ' not block it.
                                                                                 f.ToolStripButton3.PerformClick()
                                                                                 Assert.True(Pump(Function() rtf.SelectedText = "One"))
                                                                             End Sub)
    End Sub

    <Fact>
    Public Sub ReadAfterAPausedReadThatAnotherVoiceEndedSpeaksAgain()
        WithDocument("One two three four five six seven eight nine ten.", Sub(f, rtf)
                                                                                 ReadAndPauseAtTwo(f, rtf)
                                                                                 ' The result voice speaks and, done, offers Read again.
                                                                                 f.ToolStripTextBox1Result.Text = "apple"
                                                                                 ' The short result "apple" finishes speaking, and
                                                                                 ' Read becomes enabled again.
                                                                                 f.ToolStripSplitButton1.PerformButtonClick()
                                                                                 Assert.True(Pump(Function() f.ToolStripButton3.Enabled))
                                                                                 rtf.Select(0, 0)
                                                                                 f.ToolStripButton3.PerformClick()
                                                                                 Assert.True(Pump(Function() rtf.SelectedText = "One"))
                                                                             End Sub)
    End Sub

    <Fact>
    Public Sub ReadOnAWebTabDoesNotReadTextCopiedEarlier()
        WithDocument("", Sub(f, rtf)
                             f.WebPageToolStripMenuItem.PerformClick()
                             ' The clipboard is filled only after the web tab is open. Read on
                             ' that tab must leave the sentence box empty rather than read the
                             ' copied text.
                             Clipboard.SetText("copied earlier")
                             f.ToolStripButton3.PerformClick()
                             Assert.Equal("", f.RichTextBox1Sentence.Text)
                         End Sub)
    End Sub

    <Fact>
    Public Sub SendKeysToWindowsActivatesThisProgramWithoutAnError()
        WithDocument("copy me", Sub(f, rtf)
                                    ' Mono's SendKeys copies nothing here, so only the activation is seen.
                                    Dim shown As Integer = Application.OpenForms.OfType(Of ErrorDialog1).Count
                                    f.SendKeysToWindows()
                                    Assert.Equal(shown, Application.OpenForms.OfType(Of ErrorDialog1).Count)
                                End Sub)
    End Sub

    <Fact>
    Public Sub ResultTextAndSelectedListWordAreRead()
        WithDocument("", Sub(f, rtf)
                             f.ToolStripTextBox1Result.Text = "good morning"
                             f.ToolStripSplitButton1.PerformButtonClick()
                             Assert.True(Pump(Function() f.ToolStripLabel7StatueText.Text.StartsWith("morning :")), f.ToolStripLabel7StatueText.Text)
                             ' Page 0 of TabControl4 holds the English word list. Items.Add
                             ' returns the new item's index, which is used to select "apple".
                             f.TabControl4.SelectedIndex = 0
                             f.ListBox1EnglishWord.SelectedIndex = f.ListBox1EnglishWord.Items.Add("apple")
                             f.ReadSelectedTextToolStripMenuItem.PerformClick()
                             Assert.Equal("apple", f.RichTextBox1Sentence.Text)
                             Assert.True(Pump(Function() f.ToolStripLabel7StatueText.Text.StartsWith("apple :")))
                         End Sub)
    End Sub

    <Fact>
    Public Sub ReadOnATabWithoutTextDoesNotRepeatTheLastRead()
        WithDocument("One two.", Sub(f, rtf)
                                     ReadAll(f, rtf)
                                     ' Tab 0 holds no text, so Read there leaves the sentence box
                                     ' empty rather than repeating "One two.".
                                     f.TabControl1.SelectedIndex = 0
                                     f.ToolStripButton3.PerformClick()
                                     Assert.Equal("", f.RichTextBox1Sentence.Text)
                                 End Sub)
    End Sub

    <Fact>
    Public Sub SaveTextToAudioBooksWritesAWavThatGrowsWithTheText()
        ' A randomly named temporary folder keeps the .wav files from meeting files left by other
        ' runs.
        Dim folder As String = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)
        Directory.CreateDirectory(folder)
        WithDocument("Short text.", Sub(f, rtf)
                                        ResourceTests.Answer(Sub(d)
                                                                 Dim a As TextToAudioFilesDialog = DirectCast(d, TextToAudioFilesDialog)
                                                                 Assert.Equal("Short text.", a.RichTextBox1.Text)
                                                                 Assert.True(a.ComboBox1.Items.Count > 10)
                                                                 ' The dialog's output location is set to the folder
                                                                 ' with a trailing "/" added.
                                                                 a.Label2path.Text = folder & "/"
                                                                 For Each name As String In {"short", "long"}
                                                                     a.TextBox1.Text = name
                                                                     a.Button1.PerformClick()
                                                                     Assert.True(Pump(Function() a.Label1.Text.StartsWith("completed")))
                                                                     ' After "short" is saved, the text becomes four
                                                                     ' copies of a 28-character sentence, 112 characters
                                                                     ' instead of 11, and "long" is saved from it.
                                                                     a.RichTextBox1.Text = String.Concat(Enumerable.Repeat("A longer text is read here. ", 4))
                                                                 Next
                                                                 a.Cancel_Button.PerformClick()
                                                             End Sub)
                                        rtf.Select(0, 0)
                                        ' The dialog is modal, which is why its Answer was armed
                                        ' above before this click.
                                        f.SaveTextToAudioToolStripMenuItem7.PerformClick()
                                    End Sub)
        Dim sizes As New List(Of Long)
        For Each name As String In {"short", "long"}
            Dim wav As Byte() = File.ReadAllBytes(Path.Combine(folder, name & ".wav"))
            ' Checks the WAV header: the first four bytes are "RIFF". In the standard 44-byte
            ' header, the Int32 at offset 40 is the data size, which must equal the file length
            ' minus 44.
            Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(wav, 0, 4))
            Assert.Equal(wav.Length - 44, BitConverter.ToInt32(wav, 40))
            sizes.Add(wav.Length)
        Next
        Assert.True(sizes(0) > 22050, "about half a second of audio at least")
        ' The long file must be more than three times the size of the short one, with about ten
        ' times as much text.
        Assert.True(sizes(1) > 3 * sizes(0))
    End Sub

End Class
