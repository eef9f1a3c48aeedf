' This part of the form drives text-to-speech and the reading-area layout. spDotNet reads
' documents through TypeWhileSpeech, and spDotNet2 speaks text typed into a rich text tab through
' RichTextChanged and TypeWhileSpeech2. All three synthesizers share one StateChanged handler,
' which calls dotNetSpeechStart, Pause or Stop to set which controls are enabled; progress
' handlers move a highlight in RichTextBox1Sentence and the progress bar and spin a marker in the
' group box title. The reading area is row 1 of TableLayoutPanel2, 80 pixels high when shown and 0
' when hidden, and ToolStripMenuItem1.Checked records which layout Paint reapplies. Most steps sit
' in Try blocks that discard exceptions, so a failing step leaves the controls as they were.
Imports System.Speech.Synthesis

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggles the reading area. Row 2 takes the panel height minus the fixed rows: hidden rows are
    ''' 32+0+(H-64)+32 = H, shown rows 32+80+(H-147)+32 = H-3, so for H=500 row 2 is 436 pixels
    ''' hidden and 353 shown.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' The choice follows the real row height, not the check mark, so the mark is corrected
            ' to match whatever layout is on screen.
            If TableLayoutPanel2.RowStyles(1).Height > 0 Then
                TableLayoutPanel2.RowStyles(0).Height = 32
                TableLayoutPanel2.RowStyles(1).Height = 0
                TableLayoutPanel2.RowStyles(2).Height = Panel1Center.Height - 64
                TableLayoutPanel2.RowStyles(3).Height = 32
                TableLayoutPanel2.ColumnStyles(0).Width = 100
                TableLayoutPanel2.Dock = DockStyle.Fill
                TabControl1.Dock = DockStyle.Fill
                ' The clicked item's check mark is what Panel1Center_Paint later reads to rebuild
                ' this layout on repaint.
                CType(sender, ToolStripMenuItem).Checked = False
            Else
                TableLayoutPanel2.RowStyles(0).Height = 32
                TableLayoutPanel2.RowStyles(1).Height = 80
                TableLayoutPanel2.RowStyles(2).Height = Panel1Center.Height - 147
                TableLayoutPanel2.RowStyles(3).Height = 32
                TableLayoutPanel2.ColumnStyles(0).Width = 100
                TableLayoutPanel2.Dock = DockStyle.Fill
                TabControl1.Dock = DockStyle.Fill
                CType(sender, ToolStripMenuItem).Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same result as the hide branch of the toggle, but acts only when the area is shown, so
    ''' repeated calls change nothing; it sets ToolStripMenuItem1 directly, needing no sender.
    ''' </summary>
    Public Sub SetReadingAreaHide()
        Try
            If TableLayoutPanel2.RowStyles(1).Height > 0 Then
                TableLayoutPanel2.RowStyles(0).Height = 32
                TableLayoutPanel2.RowStyles(1).Height = 0
                TableLayoutPanel2.RowStyles(2).Height = Panel1Center.Height - 64
                TableLayoutPanel2.RowStyles(3).Height = 32
                TableLayoutPanel2.ColumnStyles(0).Width = 100
                TableLayoutPanel2.Dock = DockStyle.Fill
                TabControl1.Dock = DockStyle.Fill
                ToolStripMenuItem1.Checked = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Counterpart of SetReadingAreaHide: acts only when row 1 is exactly 0, so calling it while
    ''' shown leaves the layout alone.
    ''' </summary>
    Public Sub SetReadingAreaShow()
        Try
            If TableLayoutPanel2.RowStyles(1).Height = 0 Then
                TableLayoutPanel2.RowStyles(0).Height = 32
                TableLayoutPanel2.RowStyles(1).Height = 80
                TableLayoutPanel2.RowStyles(2).Height = Panel1Center.Height - 147
                TableLayoutPanel2.RowStyles(3).Height = 32
                TableLayoutPanel2.ColumnStyles(0).Width = 100
                TableLayoutPanel2.Dock = DockStyle.Fill
                TabControl1.Dock = DockStyle.Fill
                ToolStripMenuItem1.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        flowlayoutrelocation()
    End Sub

    ''' <summary>
    ''' Each repaint of Panel1Center reapplies the layout the check mark selects, so row 2 keeps
    ''' following the panel height after the form is resized.
    ''' </summary>
    Private Sub Panel1Center_Paint(sender As Object, e As PaintEventArgs) Handles Panel1Center.Paint
        Select Case ToolStripMenuItem1.Checked
            Case False
                changeTheCenter2()
            Case True
                changeTheCenter()
        End Select
        Try

            With TableLayoutPanel3Dictionary
                .ColumnStyles(0).SizeType = SizeType.Percent
                .ColumnStyles(0).Width = 100
                .Dock = DockStyle.Fill
                .Update()
            End With
        Catch ex As Exception
        End Try
        With TabControl2
            ' TabControl2 is stretched to its parent's full client size on every repaint.
            .Size = New Point(.Parent.Width, .Parent.Height)
        End With
    End Sub

    ''' <summary>
    ''' Shown layout. Unlike the toggle, this also sets every SizeType, so heights count as pixels
    ''' and the single column fills 100 percent of the width; Update repaints at once.
    ''' </summary>
    Public Sub changeTheCenter()
        Try
            With TableLayoutPanel2

                .RowStyles(0).SizeType = SizeType.Absolute
                .RowStyles(0).Height = 32
                .RowStyles(1).SizeType = SizeType.Absolute
                .RowStyles(1).Height = 80
                .RowStyles(2).SizeType = SizeType.Absolute
                .RowStyles(2).Height = Panel1Center.Height - 147
                .RowStyles(3).SizeType = SizeType.Absolute
                .RowStyles(3).Height = 32
                .ColumnStyles(0).SizeType = SizeType.Percent
                .ColumnStyles(0).Width = 100
                .Dock = DockStyle.Fill
                .Update()
            End With
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Hidden layout: row 1 collapses to 0 and row 2 gets its 80 pixels plus the 3 left over by the
    ''' shown layout (H-64 against H-147).
    ''' </summary>
    Public Sub changeTheCenter2()
        Try
            With TableLayoutPanel2

                .RowStyles(0).SizeType = SizeType.Absolute
                .RowStyles(0).Height = 32
                .RowStyles(1).SizeType = SizeType.Absolute
                .RowStyles(1).Height = 0
                .RowStyles(2).SizeType = SizeType.Absolute
                .RowStyles(2).Height = Panel1Center.Height - 64
                .RowStyles(3).SizeType = SizeType.Absolute
                .RowStyles(3).Height = 32
                .ColumnStyles(0).SizeType = SizeType.Percent
                .ColumnStyles(0).Width = 100
                .Dock = DockStyle.Fill
                .Update()
            End With
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Closes the selected tab; with no tab selected, SelectedIndex is -1, the lookup throws and
    ''' nothing happens.
    ''' </summary>
    Public Sub closeSelectedTabPage()
        Try
            Dim p As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case p.Tag
                Case "rtf"
                    ' On an rtf tab the shared FlowLayoutPanel1 is moved to TabPage9 first,
                    ' because disposing a control also disposes its children.
                    FlowLayoutPanel1.Parent = TabPage9
            End Select
            ' The last tab is never simply removed: it is disposed and a start page is created in
            ' its place, so the control always holds a page.
            If TabControl1.TabCount = 1 Then
                TabControl1.Controls(TabControl1.SelectedIndex).Dispose()
                createTabpage(Form1.TabPageCtrlRichWebPaf.startpage, "", False)
            ElseIf TabControl1.TabCount > 0 Then
                ' Another tab, the first as .NET picks, is selected before the page goes: Mono
                ' keeps the index of a removed selected tab, neither showing nor announcing the next.
                TabControl1.SelectedIndex = If(TabControl1.SelectedIndex = 0, 1, 0)
                p.Dispose()
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Speaking state. The toolbar buttons mirror the menu items: ToolStripButton3 with Play, 5
    ''' with Pause, 19 with Resume, 4 with Stop. The voice pickers are locked while speech runs.
    ''' </summary>
    Public Sub dotNetSpeechStart()
        Try
            ToolStripButton3.Enabled = False
            ToolStripButton5.Enabled = True
            ToolStripButton19.Enabled = False
            ToolStripButton4.Enabled = True
            ToolStripComboBox1.Enabled = False
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem1.Enabled = True
            ResumeToolStripMenuItem7.Enabled = False
            StopToolStripMenuItem1.Enabled = True
            ResizeThePanel1Top()
            ToolStripProgressBar1.Visible = True
            ToolStripSpWhileTypeComboBox2.Enabled = False
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Idle state: only Play is enabled, the progress bar is reset and hidden, and both voice
    ''' pickers are unlocked again.
    ''' </summary>
    Public Sub dotNetSpeechStop()
        Try
            ToolStripButton3.Enabled = True
            ToolStripButton5.Enabled = False
            ToolStripButton19.Enabled = False
            ToolStripButton4.Enabled = False
            ToolStripLabel7StatueText.Text = "Ready"
            PlayToolStripMenuItem1.Enabled = True
            PauseToolStripMenuItem1.Enabled = False
            ResumeToolStripMenuItem7.Enabled = False
            StopToolStripMenuItem1.Enabled = False
            ToolStripProgressBar1.Value = 0
            ResizeThePanel1Top()
            ToolStripProgressBar1.Visible = False
            ToolStripComboBox1.Enabled = True
            ToolStripSpWhileTypeComboBox2.Enabled = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same enable pattern as dotNetSpeechStart, but leaves the progress bar, the panel size and
    ''' the voice pickers as they are.
    ''' </summary>
    Public Sub dotNetSpeechResume()
        Try
            ToolStripButton3.Enabled = False
            ToolStripButton5.Enabled = True
            ToolStripButton19.Enabled = False
            ToolStripButton4.Enabled = True
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem1.Enabled = True
            ResumeToolStripMenuItem7.Enabled = False
            StopToolStripMenuItem1.Enabled = True
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Paused state: Resume is the only action left enabled, Stop included among those disabled.
    ''' </summary>
    Public Sub dotNetSpeechPause()
        Try
            ToolStripButton3.Enabled = False
            ToolStripButton5.Enabled = False
            ToolStripButton19.Enabled = True
            ToolStripButton4.Enabled = False
            ToolStripLabel7StatueText.Text = "Pause"
            PlayToolStripMenuItem1.Enabled = False
            PauseToolStripMenuItem1.Enabled = False
            ResumeToolStripMenuItem7.Enabled = True
            StopToolStripMenuItem1.Enabled = False
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to whichever synthesizer object these
    ''' fields hold.
    ''' </summary>
    Private WithEvents spDotNet As Speech.Synthesis.SpeechSynthesizer
    Private WithEvents spDotNet2 As Speech.Synthesis.SpeechSynthesizer
    Private WithEvents spDotNet3 As Speech.Synthesis.SpeechSynthesizer
    ' Iterate through the set of voices and display them.

    Private Sub LoadVoiceNames()

        Try
            ' spDotNetTTs is filled in the same order as the combo items, so a combo SelectedIndex
            ' indexes the matching voice name in TypeWhileSpeech and TypeWhileSpeech2.
            For Each v As InstalledVoice In spDotNet.GetInstalledVoices
                spDotNetTTs.Add(v.VoiceInfo.Name)
                ToolStripSpWhileTypeComboBox2.Items.Add(v.VoiceInfo.Name)
                TTS2ToolStripComboBox2.Items.Add(v.VoiceInfo.Name)
                ' Selection is reset to the first voice after each add; both combos end up on the
                ' first installed voice.
                If ToolStripSpWhileTypeComboBox2.Items.Count > 0 Then
                    ToolStripSpWhileTypeComboBox2.SelectedIndex = 0
                    TTS2ToolStripComboBox2.SelectedIndex = 0
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub


    Public Sub speakcontinuepageread_xps()
        Try
            ' Only wpf tabs are read; the selected text comes from the hosted WPF control.
            Dim Tabpg As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)

            If Tabpg.Tag = "wpf" Then
                Dim wpfEH As Integration.ElementHost = Tabpg.Controls(0)
                Dim wpfUserCntrl As WpfUserControl = wpfEH.Child
                Readtext = wpfUserCntrl.GetXpsSelectText()


                ' Line breaks become single spaces, so the spoken string and the copy in
                ' RichTextBox1Sentence hold the same characters and SpeakProgress positions land
                ' on the right word in the highlight.
                Readtext = Readtext.Replace(vbCrLf, " ")
                sTextLength = Readtext.Length
                ToolStripProgressBar1.Maximum = sTextLength
                RichTextBox1Sentence.Text = Readtext
                TypeWhileSpeech(Readtext, 100, 0)

            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Shared by all three synthesizers, so the typing voice also drives the play, pause and stop
    ''' controls.
    ''' </summary>
    Public Sub spDotNet_StateChanged(ByVal sender As Object, ByVal e As System.Speech.Synthesis.StateChangedEventArgs) Handles spDotNet.StateChanged, spDotNet2.StateChanged, spDotNet3.StateChanged

        Try
            Dim tabpg As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case e.State
                Case SynthesizerState.Paused
                    dotNetSpeechPause()

                ' Ready follows both a finished and a cancelled read. On a wpf tab with continued
                ' page reading switched on, the next selection is read right away, chaining the
                ' reading page by page.
                Case SynthesizerState.Ready : dotNetSpeechStop()
                    ToolStripButton18.Enabled = True
                    ToolStripButton17.Enabled = True


                    If tabpg.Tag = "wpf" Then
                        If WpfContinuePageReading(tabpg) = True Then
                            speakcontinuepageread_xps()
                        End If
                    End If

                ' While any voice speaks, ToolStripButton18 and 17 stay disabled; Ready enables
                ' them again.
                Case SynthesizerState.Speaking

                    dotNetSpeechStart()
                    ToolStripButton18.Enabled = False
                    ToolStripButton17.Enabled = False

            End Select
        Catch ex As Exception

        End Try
    End Sub
    ' The WPF read of spDotNet_StateChanged stands apart, so the state handler runs under Mono.
    Private Function WpfContinuePageReading(ByVal tabpg As TabPage) As Boolean
        ' The tab's first control must be an ElementHost whose child is a WpfUserControl; a
        ' failing cast propagates to the caller's Try.
        Dim wpfEH As Integration.ElementHost = tabpg.Controls(0)
        Dim wpfUserCntrl As WpfUserControl = wpfEH.Child
        Return wpfUserCntrl.GetContinuePageReading
    End Function

    ''' <summary>
    ''' Progress for the typing voices. Each word advances the title through "--", "\", "|", "/" and
    ''' back to "--"; any other title, such as "waiting", restarts it at "Reading".
    ''' </summary>
    Public Sub spDotNet2_SpeakProgress(ByVal sender As Object, ByVal e As System.Speech.Synthesis.SpeakProgressEventArgs) Handles spDotNet2.SpeakProgress, spDotNet3.SpeakProgress


        Try

            Select Case GroupBox4ReadingArea.Text
                Case "Reading"
                    GroupBox4ReadingArea.Text = "Reading --"

                Case "Reading --"
                    GroupBox4ReadingArea.Text = "Reading \"
                Case "Reading \"
                    GroupBox4ReadingArea.Text = "Reading |"
                Case "Reading |"
                    GroupBox4ReadingArea.Text = "Reading /"
                Case "Reading /"
                    GroupBox4ReadingArea.Text = "Reading --"
                Case Else
                    GroupBox4ReadingArea.Text = "Reading"
            End Select
        Catch ex As Exception
        End Try
        Try
            RichTextBox1Sentence.SelectionStart = e.CharacterPosition
            RichTextBox1Sentence.SelectionLength = e.CharacterCount
            ToolStripLabel7StatueText.Text = e.Text + " :  " + "Pos " + e.CharacterPosition.ToString + " Count " + e.CharacterCount.ToString

            ' The maximum follows the box's own text, which TypeWhileSpeech2 sets to the spoken
            ' string.
            ToolStripProgressBar1.Maximum = RichTextBox1Sentence.TextLength
            ' A value above the maximum throws and is discarded, leaving the bar where it was.
            ToolStripProgressBar1.Value = e.CharacterPosition
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Progress for the document reader: highlights the word in RichTextBox1Sentence and, on rtf
    ''' tabs, in the document itself.
    ''' </summary>
    Public Sub spDotNet_SpeakProgress(ByVal sender As Object, ByVal e As System.Speech.Synthesis.SpeakProgressEventArgs) Handles spDotNet.SpeakProgress

        Try
            RichTextBox1Sentence.SelectionStart = e.CharacterPosition
            RichTextBox1Sentence.SelectionLength = e.CharacterCount
            ToolStripLabel7StatueText.Text = "Pos " + e.CharacterPosition.ToString + " Count " + e.CharacterCount.ToString
            ToolStripProgressBar1.Maximum = Readtext.Length
            ToolStripProgressBar1.Value = e.CharacterPosition
            Dim tabpg As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case tabpg.Tag
                Case "rtf"
                    Dim rtfbox As RichTextBox = tabpg.Controls(0)
                    ' Positions are relative to the spoken string, so the start of the original
                    ' selection is added: reading begun at 120 with a word at 5 selects from 125.
                    rtfbox.SelectionStart = StartedTextSelectedPosition + e.CharacterPosition
                    rtfbox.SelectionLength = e.CharacterCount
            End Select

            Select Case GroupBox4ReadingArea.Text
                Case "Reading"
                    GroupBox4ReadingArea.Text = "Reading --"

                Case "Reading --"
                    GroupBox4ReadingArea.Text = "Reading \"
                Case "Reading \"
                    GroupBox4ReadingArea.Text = "Reading |"
                Case "Reading |"
                    GroupBox4ReadingArea.Text = "Reading /"
                Case "Reading /"
                    GroupBox4ReadingArea.Text = "Reading --"
                Case Else
                    GroupBox4ReadingArea.Text = "Reading"
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hides and zeroes the bar; "waiting" falls to Case Else in the progress handlers, so the next
    ''' read starts its spinner at "Reading".
    ''' </summary>
    Public Sub spDotNet_SpeakCompleted(ByVal sender As Object, ByVal e As System.Speech.Synthesis.SpeakCompletedEventArgs) Handles spDotNet.SpeakCompleted, spDotNet2.SpeakCompleted, spDotNet3.SpeakCompleted


        Try
            ToolStripProgressBar1.Visible = False
            ToolStripProgressBar1.Value = 0
            GroupBox4ReadingArea.Text = "waiting"
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Typing voice. Any speech in progress is cancelled first, so only the newest typed text is
    ''' heard. The rate comes from speedToolStripLabel9 and the rates argument is not used.
    ''' </summary>
    Public Sub TypeWhileSpeech2(ByVal text As String, Optional vol As Integer = 100, Optional rates As Integer = 0)

        Try


            ' With ToolStrip1 disabled nothing is spoken.
            If Not ToolStrip1.Enabled Then
                Exit Sub
            End If
            If spDotNet2.State = SynthesizerState.Speaking Then
                spDotNet2.SpeakAsyncCancelAll()
            End If
            ' Voice is looked up by the typing combo's index in spDotNetTTs; index -1 throws and
            ' lands in the reset below.
            spDotNet2.SelectVoice(spDotNetTTs(ToolStripSpWhileTypeComboBox2.SelectedIndex).ToString)
            spDotNet2.Volume = vol
            spDotNet2.Rate = CInt(speedToolStripLabel9.Text)
            spDotNet2.SpeakAsync(text)
            RichTextBox1Sentence.Text = text
        Catch ex As Exception
            Try
                ' Assigning a WithEvents field re-attaches its Handles handlers, so the new
                ' synthesizer still raises StateChanged, SpeakProgress and SpeakCompleted. A rate
                ' outside -10..10, a label text that is not a number, or a failed voice selection
                ' ends up here. The old synthesizer is disposed first.
                If spDotNet2 IsNot Nothing Then spDotNet2.Dispose()
                spDotNet2 = New Speech.Synthesis.SpeechSynthesizer
            Catch ex2 As Exception

            End Try
        End Try

    End Sub
    ''' <summary>
    ''' Document reader. A read already speaking is not cancelled, so SpeakAsync queues the new text
    ''' behind it. On failure the synthesizer is replaced, and the failed text is not retried.
    ''' </summary>
    Public Sub TypeWhileSpeech(ByVal text As String, Optional vol As Integer = 100, Optional rates As Integer = 0)

        Try
            If Not ToolStrip1.Enabled Then
                Exit Sub
            End If
            ' A read left paused, its buttons since reset by another voice, is dropped, so the new
            ' text is not queued behind it.
            If spDotNet.State = SynthesizerState.Paused Then spDotNet.SpeakAsyncCancelAll()
            spDotNet.SelectVoice(spDotNetTTs(ToolStripSpWhileTypeComboBox2.SelectedIndex).ToString)
            spDotNet.Volume = vol
            spDotNet.Rate = CInt(speedToolStripLabel9.Text)
            spDotNet.SpeakAsync(text)
        Catch ex As Exception
            Try
                If spDotNet IsNot Nothing Then spDotNet.Dispose()
                spDotNet = New Speech.Synthesis.SpeechSynthesizer
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Works out what the last edit added to the selected tab's rich text box and hands it to the
    ''' typing voice; does nothing unless typing-and-speak is checked.
    ''' </summary>
    Public Sub RichTextChanged(ByVal sender As Object, ByVal e As EventArgs)

        Try
            If Not ToolStripMenuItem1Typingandspeak.Checked Then
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        Dim TtbTxt As String
        Dim rtb As RichTextBox
        Dim tp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
        rtb = tp.Controls(0)

        ' A caret before the end means an edit inside the text, so the saved text is cleared and
        ' the change is found below by comparing characters.
        If rtb.SelectionStart < rtb.TextLength Then
            RichTextBox1Sentence.Text = ""
            OriginalText = ""
        End If
        TtbTxt = rtb.Text
        Dim AddedText As String = ""
        Try

            If OriginalText.Trim.Length > 0 Then
                ' Cutting off the previous text leaves the newly typed part. For example, "Hello"
                ' followed by "Hello world" gives " world"; a deletion adds nothing.
                If TtbTxt.StartsWith(OriginalText) Then AddedText = TtbTxt.Substring(OriginalText.Length)
            Else
                ' Compares the trimmed text with MasterTxt character by character. For "cat"
                ' becoming "cart", index 2 differs ('t' against 'r') and "r" is spoken; with
                ' either side blank the whole text is spoken.
                If rtb.TextLength > 0 Then
                    Try
                        Dim ocal As Char() = MasterTxt.Trim.ToCharArray
                        Dim cal As Char() = rtb.Text.Trim.ToCharArray
                        If ocal.Length > 0 And cal.Length > 0 Then
                            ' The loop runs past the end of the shorter array, so text that only
                            ' grew throws and falls to the catch below.
                            For i As Integer = 0 To rtb.TextLength
                                If ocal(i) <> cal(i) Then
                                    AddedText = cal(i).ToString
                                    Exit For
                                End If
                            Next
                        Else
                            AddedText = TtbTxt
                        End If

                    Catch ex As Exception

                        ' Fallback takes the character before the caret: "ab" becoming "abc" with
                        ' the caret at 3 speaks "c". With the caret at 0 Substring throws, and
                        ' AddedText stays empty.
                        Dim selstart As Integer = rtb.SelectionStart
                        AddedText = rtb.Text.Substring(selstart - 1, 1).Trim
                    End Try
                Else
                    ' An empty box gives an empty AddedText.
                    AddedText = rtb.Text
                End If
            End If
        Catch ex As Exception
        End Try

        Try
            ' The current text is saved so that the next change yields only what was added after
            ' it, or, once the saved text is cleared, the first character that differs from it.
            OriginalText = TtbTxt
            MasterTxt = TtbTxt

            ' In by-letter mode this method speaks nothing. Typed text goes to the typing voice,
            ' not to the document reader.
            If Not ByLetterToolStripMenuItemByletter.Checked Then
                TypeWhileSpeech2(AddedText)
                Exit Sub
            End If

        Catch ex As Exception

        End Try
    End Sub


End Class
