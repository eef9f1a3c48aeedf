' Reads the text of the selected tab aloud and keeps the toolbar and menu in step with the
' reading. Each tab's Tag picks how its text is taken: a rich-text box's selection or whole text,
' a browser page copied through the clipboard, a WPF or ePub viewer's selected words, or whatever
' the clipboard already holds. GetTextFromTabPageNow leaves that text in the shared Readtext field
' for the speaking code to use. The Play, Pause, Stop and Resume handlers branch on whether
' ToolStripMenuItem16 is checked: unchecked, they start a low-priority thread or only switch
' button states; checked, they drive the three synthesizers that LoadInstallTTs creates. While
' speaking, Speech_Word moves the highlight and progress bar, offset by the
' StartedTextSelectedPosition that the rich-text read sets, and speech_EndStream returns every
' control to its idle state.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Permissions

Imports System.Threading
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.Management
Imports System.Data.Sql

Imports System.Web
Imports System.Printing
Imports System.Windows.Forms.VisualStyles

Imports Microsoft.Win32
Imports System.Security

Imports System.Data.Sql.SqlDataSourceEnumerator

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Navigate(ByVal address As [String])
        If [String].IsNullOrEmpty(address) Then Return
        If address.Equals("about:blank") Then Return
        ' StartsWith is case-sensitive here, so an address that begins with the scheme in capitals
        ' still gets the prefix added.
        If Not address.StartsWith("http://") And Not address.StartsWith("https://") Then
            address = "http://" + address
        End If
        Try

        Catch e As System.UriFormatException
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Sets the toolbar mode, the read-only state of the path box and the typing-speed timer for
    ''' the newly selected tab, then shows that tab's path. Any exception is swallowed, so a failing
    ''' step leaves the rest of the update undone.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            Me.FlowLayoutPanel1.Visible = False
            Dim tabs As TabControl = DirectCast(sender, TabControl)
            ' The page is found by its position in Controls, so the order of Controls must match
            ' the tab order.
            Dim TabPage As TabPage = tabs.Controls(tabs.SelectedIndex)
            Dim pagePath As String
            ' The Tag strings must match exactly. A page whose Tag matches none of the cases only
            ' stops the timer.
            Select Case TabPage.Tag
                Case "rtf"
                    SwitchTooboxWebRich(TabPageCtrlRichWebPaf.richtext)
                    Me.TextBox1sPath.ReadOnly = True
                    ' Each rich-text tab counts from its own length.
                    TypingSpeedCounter = 0
                    Me.Timer1TypingSpeed.Start()
                Case "web"
                    SwitchTooboxWebRich(TabPageCtrlRichWebPaf.webpage)
                    Me.TextBox1sPath.ReadOnly = False

                    ' Only rich-text tabs run the typing-speed timer. Every other case stops it.
                    Me.Timer1TypingSpeed.Stop()

                    ' The browser must be the page's first control. If it has no Url yet, ToString
                    ' throws and the catch skips the path update below.
                    Dim wbrowser As WebBrowser = TabPage.Controls(0)
                    TabPage.ToolTipText = wbrowser.Url.ToString()
                    Me.TextBox1sPath.Text = wbrowser.Url.ToString()
                Case "pdf"
                    SwitchTooboxWebRich(TabPageCtrlRichWebPaf.nullpage)
                    Me.TextBox1sPath.ReadOnly = True
                    Me.Timer1TypingSpeed.Stop()
                Case "wpf"
                    SwitchTooboxWebRich(TabPageCtrlRichWebPaf.wpfpage)
                    Me.TextBox1sPath.ReadOnly = True
                    Me.Timer1TypingSpeed.Stop()
                Case "wpfflowdocxpage"
                    SwitchTooboxWebRich(TabPageCtrlRichWebPaf.wpfflowdocxpage)
                    Me.TextBox1sPath.ReadOnly = True
                    Me.Timer1TypingSpeed.Stop()
                Case "startpage"
                    SwitchTooboxWebRich(TabPageCtrlRichWebPaf.startpage)
                    Me.TextBox1sPath.ReadOnly = True
                    Me.Timer1TypingSpeed.Stop()
                    TextBox1sPath.Text = ""
                Case "ePubPage"
                    SwitchTooboxWebRich(TabPageCtrlRichWebPaf.epubpage)
                    Me.TextBox1sPath.ReadOnly = True
                    Me.Timer1TypingSpeed.Stop()

                Case Else
                    Me.Timer1TypingSpeed.Stop()
            End Select

            ' Whatever the case did, the tooltip has the last word: a non-empty tooltip replaces
            ' the path box text, and an empty one clears it.
            pagePath = TabPage.ToolTipText

            If pagePath.Length > 0 Then
                Me.TextBox1sPath.Text = pagePath
            Else
                TextBox1sPath.Text = ""
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TabControl1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.MouseEnter

        Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Each step has its own Try, so a failure in one step does not stop the later ones.
    ''' </summary>
    Public Sub LoadInstallTTs()

        Try
            ' If creating a synthesizer fails, the field stays unset, and the synthesizer branches
            ' of the Pause, Stop and Resume handlers then fail inside their own catches.
            spDotNet = New Speech.Synthesis.SpeechSynthesizer
            spDotNet2 = New Speech.Synthesis.SpeechSynthesizer
            spDotNet3 = New Speech.Synthesis.SpeechSynthesizer
        Catch ex As Exception
        End Try
        
        Try
            spDotNetTTs = New ArrayList
        Catch ex As Exception
            ShowMessage(ex.Message, "Get Voice")
        End Try

        Try

            ' These labels must start out numeric, because the speed buttons parse
            ' speedToolStripLabel9 as a number.
            Me.speedToolStripLabel9.Text = "-1"
            Me.SpeechVolumeToolStripMenuItem.Text = "100"
        Catch ex As Exception
        End Try


    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Try

        Catch ex As Exception
            ' On failure the combo falls back to its first item. The inner Try keeps a second
            ' failure, such as an empty list, from escaping the handler.
            Try
                ToolStripComboBox1.SelectedIndex = 0
            Catch ex2 As Exception

            End Try

        End Try
    End Sub

    ''' <summary>
    ''' Returns the text to speak from the page's first control, which must be a RichTextBox. It
    ''' also records in StartedTextSelectedPosition where that text begins, so Speech_Word can map
    ''' spoken positions back into the box. Returns "" if anything fails.
    ''' </summary>
    Public Function GetTheRtfTextForMe(ByVal s As TabPage, Optional ByVal ReadFromPointer As Boolean = False) As String
        Dim str As String = ""

        Try
            Dim rtf As RichTextBox = s.Controls(0)

            If ReadFromPointer = True Then

                ' Widens the selection from the caret to the end. With the caret at 10 and 100
                ' characters in the box, this selects 90 characters starting at 10.
                rtf.Select(rtf.SelectionStart, rtf.TextLength - rtf.SelectionStart)

            End If
            ' An empty selection, for example the caret at the very end when reading from the
            ' pointer, falls back to the whole text with an offset of 0.
            If rtf.SelectedText.Length > 0 Then

                str = rtf.SelectedText
                StartedTextSelectedPosition = rtf.SelectionStart
            Else
                str = rtf.Text
                StartedTextSelectedPosition = 0
            End If

            rtf = Nothing

        Catch ex As Exception
            ShowMessage(ex.Message, "Get Rtf Text")
        End Try

        Return str
    End Function

    Public Sub SendKeysToWindows()
        ' The copy keystroke goes to this program's own window, where the text is selected.
        Dim processId As Integer = Process.GetCurrentProcess.Id
        Try
            

            AppActivate(processId)

            ' Passing True waits until the keystroke has been processed before returning.
            My.Computer.Keyboard.SendKeys("^C", True)
            
        Catch ex As Exception
            ShowMessage(ex.Message, "")
        End Try
    End Sub

    Public Sub GetPdfText()
        Dim s As TabPage

        Try

            s = TabControl1.Controls(TabControl1.SelectedIndex)

            Select Case s.Tag

                Case "pdf"



                Case Else

            End Select

        Catch ex As Exception
            ShowMessage(ex.StackTrace & vbCrLf & ex.Message, "pdf")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the current selection of the selected tab's browser to the clipboard through the
    ''' document's Copy command. The caller clears the clipboard before this call and reads it
    ''' afterwards.
    ''' </summary>
    Public Sub GetHtmlTextFromAxWebbrower(ByVal t As TabPage)
        Try

            Dim tabp As TabPage

            ' The browser is taken from the selected tab, which must hold a WebBrowser as its
            ' first control. Errors are swallowed, which leaves the clipboard empty.
            tabp = TabControl1.Controls(TabControl1.SelectedIndex)

            Dim htmlDoc As HtmlDocument
            Dim objRange As Object
            Dim ewb As WebBrowser
            ewb = tabp.Controls(0)


            htmlDoc = ewb.Document


            objRange = Nothing


            htmlDoc.ExecCommand("Copy", 0, objRange)

            htmlDoc = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills Readtext according to the selected tab's Tag. Readtext is cleared first, so an unknown
    ''' tab or an early failure leaves it empty rather than holding the previous text.
    ''' </summary>
    Public Sub GetTextFromTabPageNow(Optional ByVal ReadFromPointer As Boolean = False)
        Dim s As TabPage
        Dim screen2string As Object
        Dim Quest As String
        Try
            Readtext = ""
            s = TabControl1.Controls(TabControl1.SelectedIndex)

            Select Case s.Tag

                Case "rtf"

                    Readtext = GetTheRtfTextForMe(s, ReadFromPointer)

                Case "web"

                    screen2string = Nothing

                    ' For XPS and PDF paths the browser cannot export text, so the user is asked
                    ' to copy by hand. Reading continues whatever the answer.
                    If Me.TextBox1sPath.Text.ToLower.EndsWith(".xps") Or Me.TextBox1sPath.Text.ToLower.EndsWith(".pdf") Then
                        Quest = "Please highlight the text then right click mouse and copy." & vbCrLf & vbCrLf
                        Quest += "Click YES if you understand."

                        ' Once the user has answered Yes, copyHintUnderstood stops the prompt from
                        ' showing again.
                        If copyHintUnderstood = True Then
                        ElseIf MsgBox(Quest, MsgBoxStyle.YesNo, "document no support export text") = MsgBoxResult.Yes Then
                            copyHintUnderstood = True
                        End If

                    End If

                    ' The clipboard is emptied first, so text copied earlier is not read as the page's.
                    My.Computer.Clipboard.Clear()
                    GetHtmlTextFromAxWebbrower(s)

                    Readtext = GetTextDataFromClipboard()

                    ' If nothing was selected, the copy leaves the clipboard empty, and the whole
                    ' body text of the page is read instead.
                    If Readtext.Trim.Length <= 0 Then

                        Dim ewb As WebBrowser = s.Controls(0)

                        Readtext = ewb.Document.Body.InnerText

                    End If

                Case "pdf"

                    ' A pdf tab reads only what the clipboard already holds, so the user must copy
                    ' text before pressing Play.
                    Readtext = GetTextDataFromClipboard()

                Case "wpf"

                    Dim NoViewer As Boolean = True

                    ' NoViewer is always True, so wpf tabs are read through ReadXpsSelectText.
                    If NoViewer Then

                        ReadXpsSelectText(s)

                    Else
                        s.Focus()

                        SendKeys.Send("{TAB}")
                        SendKeys.Send("{TAB}")
                        SendKeys.Send("{TAB}")
                        SendKeys.Send("{TAB}")
                        SendKeys.SendWait("{ENTER}")

                        Readtext = GetTextDataFromClipboard()


                    End If


                Case "wpfflowdocxpage"

                    ReadDocxSelectText(s)


                Case "ePubPage"

                    ' The ePub viewer must be the page's first control. Its selected words become
                    ' the text to read.
                    Dim ePubPageViewerUserControl1 As ePubPageViewerUserControl = s.Controls(0)

                    Readtext = ePubPageViewerUserControl1.GetTheSelectedWords()


                Case Else

            End Select

        Catch ex As Exception

        End Try

    End Sub
    ' The WPF reads of GetTextFromTabPageNow stand apart, so its WinForms tabs are read under Mono.
    Private Sub ReadXpsSelectText(ByVal s As TabPage)
        Dim Elementhost1 As Windows.Forms.Integration.ElementHost
        Elementhost1 = s.Controls(0)

        Dim WpfUserControl As WpfUserControl = Elementhost1.Child

        Readtext = WpfUserControl.GetXpsSelectText()

        WpfUserControl = Nothing
    End Sub
    ''' <summary>
    ''' Same as ReadXpsSelectText, but for the hosted docx control. Exceptions reach the catch in
    ''' GetTextFromTabPageNow.
    ''' </summary>
    Private Sub ReadDocxSelectText(ByVal s As TabPage)
        Dim Elementhost2 As Windows.Forms.Integration.ElementHost
        Elementhost2 = s.Controls(0)

        Dim WpfUserControl2 As docxControl1 = Elementhost2.Child

        Readtext = WpfUserControl2.GetXpsSelectText()

        WpfUserControl2 = Nothing
    End Sub

    ''' <summary>
    ''' Path used when ToolStripMenuItem16 is unchecked. It gathers the text, runs StartSpeech on a
    ''' new thread, and puts the controls into the speaking state.
    ''' </summary>
    Public Sub GetStartToPlaySpeechOld(Optional ByVal ReadFromPointer As Boolean = False)


        Try
            SpeechStopFirst()

            GetTextFromTabPageNow(ReadFromPointer)

            ' Each CRLF pair becomes one space, so the text shrinks: "a" CRLF "b" (4 characters)
            ' becomes "a b" (3). sTextLength is taken after the replace, so it matches the text
            ' actually spoken.
            Readtext = Readtext.Replace(vbCrLf, " ")
            sTextLength = Readtext.Length

            ' The progress bar's range is the text length, because Speech_Word sets its value to
            ' the spoken character position.
            Me.ToolStripProgressBar1.Maximum = sTextLength

            Me.RichTextBox1Sentence.Text = Readtext


            ' A foreground thread keeps the process alive until StartSpeech returns. Lowest
            ' priority keeps it behind the UI thread.
            bgSpeech = New Thread(AddressOf StartSpeech)
            bgSpeech.IsBackground = False
            bgSpeech.Priority = ThreadPriority.Lowest
            bgSpeech.Start()


            ' The Handles clauses show ToolStripButton3 is Play, 4 is Pause, 5 is Stop and 19 is
            ' Resume. While speaking, only Pause and Stop are enabled, and the menu items mirror
            ' the buttons.
            Me.ToolStripButton3.Enabled = False
            Me.ToolStripButton5.Enabled = True
            Me.ToolStripButton19.Enabled = False
            Me.ToolStripButton4.Enabled = True
            Me.ToolStripComboBox1.Enabled = False

            Me.PlayToolStripMenuItem1.Enabled = False
            Me.PauseToolStripMenuItem1.Enabled = True
            Me.ResumeToolStripMenuItem7.Enabled = False
            Me.StopToolStripMenuItem1.Enabled = True

            ResizeThePanel1Top()
            Me.ToolStripProgressBar1.Visible = True
            Me.ToolStripSpWhileTypeComboBox2.Enabled = False

        Catch ex As Exception
            ShowMessage(ex.Message, "Thread speech start")

        End Try

    End Sub

    ''' <summary>
    ''' Path used when ToolStripMenuItem16 is checked, and always by the read-from-pointer items.
    ''' Unlike the old path, it neither calls SpeechStopFirst nor changes button states here.
    ''' </summary>
    Public Sub GetStartToPlaySpeech(Optional ByVal ReadFromPointer As Boolean = False)

        Try
            GetTextFromTabPageNow(ReadFromPointer)

            Readtext = Readtext.Replace(vbCrLf, " ")
            sTextLength = Readtext.Length

            Me.ToolStripProgressBar1.Maximum = sTextLength

            Me.RichTextBox1Sentence.Text = Readtext

            TypeWhileSpeech(Readtext, 100, 0)
        Catch ex As Exception
            ShowMessage(ex.Message, "Thread speech start")
        End Try

      

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click, PlayToolStripMenuItem1.Click

        ' Unchecked uses the older threaded path; checked speaks through the synthesizers.
        Select Case Me.ToolStripMenuItem16.Checked

            Case False

                GetStartToPlaySpeechOld()

            Case True

                GetStartToPlaySpeech()

        End Select
       
    End Sub

    ''' <summary>
    ''' Unchecked, this only switches the controls so that Resume is the sole enabled action.
    ''' Checked, it pauses each synthesizer that is currently speaking and leaves the others as they
    ''' are.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click, PauseToolStripMenuItem1.Click
        Try
            Select Case Me.ToolStripMenuItem16.Checked
                Case False
                    Me.ToolStripButton3.Enabled = False
                    Me.ToolStripButton5.Enabled = False
                    Me.ToolStripButton19.Enabled = True
                    Me.ToolStripButton4.Enabled = False
                    Me.ToolStripLabel7StatueText.Text = "Pause"

                    Me.PlayToolStripMenuItem1.Enabled = False
                    Me.PauseToolStripMenuItem1.Enabled = False
                    Me.ResumeToolStripMenuItem7.Enabled = True
                    Me.StopToolStripMenuItem1.Enabled = False

                Case True

                    If Me.spDotNet.State = System.Speech.Synthesis.SynthesizerState.Speaking Then
                        Me.spDotNet.Pause()
                    End If

                    If Me.spDotNet2.State = System.Speech.Synthesis.SynthesizerState.Speaking Then
                        Me.spDotNet2.Pause()
                    End If
                   
                    If Me.spDotNet3.State = System.Speech.Synthesis.SynthesizerState.Speaking Then
                        spDotNet3.Pause()
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unchecked, this returns the controls to idle: Play enabled, progress reset and hidden,
    ''' combos re-enabled. Checked, it cancels the queued speech of every synthesizer that is not
    ''' Ready.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click, StopToolStripMenuItem1.Click
        Try
            Select Case Me.ToolStripMenuItem16.Checked
                Case False
                    Me.ToolStripButton3.Enabled = True
                    Me.ToolStripButton5.Enabled = False
                    Me.ToolStripButton19.Enabled = False
                    Me.ToolStripButton4.Enabled = False
                    Me.ToolStripLabel7StatueText.Text = "Ready"

                    Me.PlayToolStripMenuItem1.Enabled = True
                    Me.PauseToolStripMenuItem1.Enabled = False
                    Me.ResumeToolStripMenuItem7.Enabled = False
                    Me.StopToolStripMenuItem1.Enabled = False

                    Me.ToolStripProgressBar1.Value = 0
                    ResizeThePanel1Top()
                    Me.ToolStripProgressBar1.Visible = False
                    Me.ToolStripComboBox1.Enabled = True
                    Me.ToolStripSpWhileTypeComboBox2.Enabled = True

                Case True
                    ' A paused synthesizer is cancelled too, so its speech neither resumes later nor
                    ' holds back the next read.
                    If Me.spDotNet.State <> System.Speech.Synthesis.SynthesizerState.Ready Then
                        Me.spDotNet.SpeakAsyncCancelAll()
                    End If

                    If Me.spDotNet2.State <> System.Speech.Synthesis.SynthesizerState.Ready Then
                        Me.spDotNet2.SpeakAsyncCancelAll()
                    End If

                    If Me.spDotNet3.State <> System.Speech.Synthesis.SynthesizerState.Ready Then
                        spDotNet3.SpeakAsyncCancelAll()
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unchecked, this restores the speaking-state controls that Pause turned off. Checked, it
    ''' resumes only the synthesizers that are Paused, then calls dotNetSpeechResume.
    ''' </summary>
    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click, ResumeToolStripMenuItem7.Click
        Try
            Select Case Me.ToolStripMenuItem16.Checked
                Case False
                    Me.ToolStripButton3.Enabled = False
                    Me.ToolStripButton5.Enabled = True
                    Me.ToolStripButton19.Enabled = False
                    Me.ToolStripButton4.Enabled = True

                    Me.PlayToolStripMenuItem1.Enabled = False
                    Me.PauseToolStripMenuItem1.Enabled = True
                    Me.ResumeToolStripMenuItem7.Enabled = False
                    Me.StopToolStripMenuItem1.Enabled = True

                Case True
                    If Me.spDotNet.State = System.Speech.Synthesis.SynthesizerState.Paused Then
                        Me.spDotNet.Resume()
                    End If

                    If Me.spDotNet2.State = System.Speech.Synthesis.SynthesizerState.Paused Then
                        Me.spDotNet2.Resume()

                    End If

                    If Me.spDotNet3.State = System.Speech.Synthesis.SynthesizerState.Paused Then
                        spDotNet3.Resume()
                    End If
                    Me.dotNetSpeechResume()
                Case Else

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads from the caret to the end, always through the synthesizer path, whatever
    ''' ToolStripMenuItem16 says.
    ''' </summary>
    Private Sub ReadFromPointerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadFromPointerToolStripMenuItem.Click

        Try
            GetStartToPlaySpeech(True)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem1StartReadFromHere_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1StartReadFromHere.Click

        Try

            GetStartToPlaySpeech(True)

        Catch ex As Exception
            
        End Try

    End Sub

    ''' <summary>
    ''' Unless a wave file is being written, pending window messages are processed first, so queued
    ''' UI events run before the new reading starts.
    ''' </summary>
    Public Sub SpeechStopFirst()
        Try
            If OutPutWaveFile = False Then
                Application.DoEvents()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the bgSpeech thread. A failure is shown after "Ready" in the status label, and the
    ''' inner Try keeps a failure there from escaping the thread.
    ''' </summary>
    Public Sub StartSpeech()
        Try

        Catch ex As Exception
            Try
                Me.ToolStripLabel7StatueText.Text = "Ready, " & ex.Message
            Catch ex2 As Exception

            End Try

        End Try

    End Sub

    Private Sub StopSpeechNow()
        Try

        Catch ex As Exception
            ShowMessage(ex.Message, "")
        End Try

        Dim intPointerPosition As Integer

        Try

            Dim myLength As Long

            myLength = sTextLength - intPointerPosition

        Catch ex As Exception
            Try

            Catch ex2 As Exception
                ShowMessage(ex2.Message, "")
            End Try
        End Try

        ' Only the first synthesizer is cancelled here. The Stop handler cancels all three.
        Try
             spDotNet.SpeakAsyncCancelAll()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Word callback during speech. CharacterPosition counts from the start of Readtext, so it is
    ''' shifted by StartedTextSelectedPosition to reach the same word in the rich-text box.
    ''' </summary>
    Public Sub Speech_Word(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal CharacterPosition As Integer, ByVal Length As Integer)

        Dim s As TabPage

        Try
            spCharacterPosition = CharacterPosition

            s = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case s.Tag
                Case "rtf"
                    Dim rtf As RichTextBox = s.Controls(0)
                    ' If reading began at a selection starting at 120, a word at position 15 with
                    ' length 4 selects characters 135 to 138 of the box.
                    rtf.Select(StartedTextSelectedPosition + CharacterPosition, Length)

                Case Else

            End Select

            ' The sentence box holds Readtext itself, so it is selected at the unshifted position.
            Me.RichTextBox1Sentence.Select(CharacterPosition, Length)

            ' The addition runs before the concatenation, so the example above shows "char : 135 /
            ' 4".
            Me.ToolStripLabel7StatueText.Text = "char : " & StartedTextSelectedPosition + CharacterPosition & " / " & Length

            Me.ToolStripProgressBar1.Value = CharacterPosition

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' End of speech: puts every button and menu item back to idle, resets and hides the progress
    ''' bar, and clears Readtext.
    ''' </summary>
    Private Sub speech_EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object)

        Me.ToolStripButton3.Enabled = True
        Me.ToolStripButton5.Enabled = False
        Me.ToolStripButton19.Enabled = False
        Me.ToolStripButton4.Enabled = False
        Me.ToolStripComboBox1.Enabled = True
        Me.ToolStripLabel7StatueText.Text = "Ready"

        Me.PlayToolStripMenuItem1.Enabled = True
        Me.PauseToolStripMenuItem1.Enabled = False
        Me.ResumeToolStripMenuItem7.Enabled = False
        Me.StopToolStripMenuItem1.Enabled = False

        Me.ToolStripProgressBar1.Value = 0
        ResizeThePanel1Top()
        Readtext = ""
        Me.ToolStripProgressBar1.Visible = False

        ' Clearing the clipboard means a later pdf-tab read, which takes the clipboard as it is,
        ' does not pick up text copied during this reading.
        My.Computer.Clipboard.Clear()

        Me.ToolStripSpWhileTypeComboBox2.Enabled = True
     
    End Sub


   
    ''' <summary>
    ''' Clears the rich-text tab's undo history, not its text, and empties TextBox1MouseKey. No
    ''' Handles clause is attached.
    ''' </summary>
    Private Sub UndoClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim s As TabPage

        Try
            s = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case s.Tag
                Case "rtf"
                    Dim rtf As RichTextBox = s.Controls(0)
                    rtf.ClearUndo()
                Case Else

            End Select
            Me.TextBox1MouseKey.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Empties only a rich-text tab. TextBox1MouseKey is cleared for every tab.
    ''' </summary>
    Private Sub CleanAllTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CleanAllTextToolStripMenuItem.Click, ClearAllTextToolStripMenuItem.Click

        Dim s As TabPage

        Try
            s = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case s.Tag
                Case "rtf"
                    Dim rtf As RichTextBox = s.Controls(0)
                    rtf.Clear()

                Case Else

            End Select
            Me.TextBox1MouseKey.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After Select All, the next rich-text read takes the whole text through the selection branch,
    ''' with StartedTextSelectedPosition set to 0.
    ''' </summary>
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click

        Dim s As TabPage

        Try
            s = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case s.Tag
                Case "rtf"
                    Dim rtf As RichTextBox = s.Controls(0)
                    rtf.SelectAll()

                Case Else

            End Select
            Me.TextBox1MouseKey.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The text is gathered before the pause for pending messages and the F5 and F9 keystrokes.
    ''' SendWait blocks until each keystroke is processed.
    ''' </summary>
    Public Sub StartReadTxtToWav()
        Try
            GetTextFromTabPageNow()

            SpeechStopFirst()

            SendKeys.SendWait("{F5}")
            SendKeys.SendWait("{F9}")

            ' The file work runs on a foreground thread, so closing the form does not cut it off.
            Dim thread1 As New Thread(AddressOf ReadTxtToAudioFile)
            thread1.IsBackground = False
            thread1.Priority = ThreadPriority.Normal
            thread1.Start()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the status to a progress message, then back to "Ready". Errors are shown under a
    ''' wave-file title.
    ''' </summary>
    Public Sub ReadTxtToAudioFile()
        Try
           
            Me.ToolStripLabel7StatueText.Text = "Progress Wave file..."

            Me.ToolStripLabel7StatueText.Text = "Ready"
        Catch ex As Exception
            ShowMessage(ex.Message, "Save As Wave Audio File Error")
        End Try

    End Sub

    ''' <summary>
    ''' Raises the speed by one, up to 10. The label text is compared and added to as a number, so
    ''' from the initial -1 one click gives 0. Text that is not numeric throws and is ignored.
    ''' </summary>
    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click

        '+
        Dim n As Integer

        Try
            If Me.speedToolStripLabel9.Text < 10 Then
                n = Me.speedToolStripLabel9.Text + 1
                speedToolStripLabel9.Text = n
                speckspeedToolStripProgressBar2.Value = speckspeedToolStripProgressBar2.Value + 1
            End If
        Catch ex As Exception

        End Try

        
    End Sub

    ''' <summary>
    ''' Lowers the speed by one, down to -10, stepping the speed bar down in parallel. At -10 a
    ''' click changes nothing.
    ''' </summary>
    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click
        ' -
        Dim n As Integer

        Try
            If Me.speedToolStripLabel9.Text > -10 Then
                n = Me.speedToolStripLabel9.Text - 1
                speedToolStripLabel9.Text = n
                speckspeedToolStripProgressBar2.Value = speckspeedToolStripProgressBar2.Value - 1
            End If
        Catch ex As Exception

        End Try

      
    End Sub


 
    ''' <summary>
    ''' Clicking the second tab control widens the left panel through ExpandTabCtrl2 when it is
    ''' narrower than 125 pixels.
    ''' </summary>
    Private Sub TabControl2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl2.Click
        Try
            If Me.Panel2Left.Width < 125 Then
                ExpandTabCtrl2()
            End If
        Catch ex As Exception

        End Try
    End Sub


    
End Class
