' Reads text aloud with System.Speech and saves it as a wave, mp3 or aac file. Button1_Click
' selects the voice and rate and renders into a wave file: straight into the chosen folder for
' wave, or into a random temp file with encodePending set for mp3 and aac. With CheckBox1 checked
' the render uses the blocking Speak and spDotNet_StateChanged finishes it on Ready; otherwise
' SpeakAsync returns at once and spDotNet_SpeakCompleted finishes it. Finishing means returning
' output to the speakers, starting an external encoder on the temp file if encodePending is still
' set, clearing that flag and re-enabling the controls Button1_Click disabled. The single
' synthesizer, tmpPath, encodePending and the voice list kept parallel to ComboBox1 are the state
' these steps share.
Imports System.Speech
Imports System.Speech.Synthesis
Public Class TextToAudioFilesDialog
    ''' <summary>
    ''' mp3 and aac output first renders to this wave file, then an encoder reads it. Each run sets
    ''' a new file in the temp folder, so an encoder still reading the last one is not disturbed;
    ''' the file is removed when its encoder exits.
    ''' </summary>
    Private tmpPath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic) & "\audiobook.wav"

    ''' <summary>
    ''' True from the start of an mp3 or aac run until its wave file is handed to the encoder, so
    ''' the end of a preview (ButtonSpeak) encodes nothing.
    ''' </summary>
    Private encodePending As Boolean = False

    ''' <summary>
    ''' Declared WithEvents so the StateChanged, SpeakCompleted and SpeakProgress handlers attach
    ''' through their Handles clauses; one synthesizer serves both previews and file renders, so its
    ''' output is sent back to the speakers after each render.
    ''' </summary>
    Private WithEvents spDotNet As New Synthesis.SpeechSynthesizer()
    ''' <summary>
    ''' Target of the current render; Button1_Click assigns it before every render, so a value given
    ''' through SetThePath is replaced whenever a file is made.
    ''' </summary>
    Private sPath As String = ""

    ''' <summary>
    ''' Voice names in the same order as the ComboBox1 items, so ComboBox1.SelectedIndex indexes
    ''' both; with no voices the index is -1 and the lookup throws, which the callers' Try blocks
    ''' catch.
    ''' </summary>
    Private spDotNetTTs As New ArrayList()

    ''' <summary>
    ''' Used only by StartEncode; ConvertWavMP3 declares locals of the same names and leaves these
    ''' fields untouched.
    ''' </summary>
    Private mp3encoder As New ProcessStartInfo()
    Private mp3Thread As System.Threading.Thread
    Private mp3Process As Process

    Public WriteOnly Property SetThetext() As String
        Set(ByVal value As String)
            ' RichTextBox1 is the source text for both the preview and the file output.
            RichTextBox1.Text = value

        End Set

    End Property

    Public WriteOnly Property SetThePath() As String
        Set(ByVal value As String)
            sPath = value
        End Set

    End Property

    ''' <summary>
    ''' Previews the text through the synthesizer's current output, which is the speakers except
    ''' while a render is running; SpeakAsync returns at once so the form stays responsive, and a
    ''' Rate outside -10 to 10 throws into the Catch.
    ''' </summary>
    Private Sub ButtonSpeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpeak.Click

        Try
            spDotNet.SelectVoice(spDotNetTTs(ComboBox1.SelectedIndex).ToString())

            spDotNet.Volume = 100
            spDotNet.Rate = TrackBar1.Value

            spDotNet.SpeakAsync(RichTextBox1.Text)

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop.Click
        Try

            ' A blocking Speak started with CheckBox1 checked holds the UI thread, so this can
            ' only cancel prompts queued by SpeakAsync.
            spDotNet.SpeakAsyncCancelAll()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Sub spDotNet_StateChangedold(ByVal sender As Object, ByVal e As System.Speech.Synthesis.StateChangedEventArgs)

        Try

            Select Case e.State

                Case SynthesizerState.Paused

                Case SynthesizerState.Ready

                    ButtonStop.Enabled = False
                    ButtonSpeak.Enabled = True
                    ProgressBar1.Value = 0

                    Button1.Enabled = True
                    Cancel_Button.Enabled = True

                Case SynthesizerState.Speaking


                    ButtonStop.Enabled = True
                    ButtonSpeak.Enabled = False

                    Button1.Enabled = False
                    Cancel_Button.Enabled = False

            End Select
        Catch ex As Exception

        End Try

    End Sub


    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        ' Speech is cancelled before closing so no prompt keeps writing after the dialog is gone.
        spDotNet.SpeakAsyncCancelAll()
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TextToAudioFilesDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' Each voice name is added to the combo box and to spDotNetTTs in the same pass,
            ' keeping the two aligned; the first voice is selected once one exists, and errors are
            ' swallowed, leaving the list empty.
            For Each iv As Synthesis.InstalledVoice In spDotNet.GetInstalledVoices()
                ComboBox1.Items.Add(iv.VoiceInfo.Name)
                spDotNetTTs.Add(iv.VoiceInfo.Name)

                If ComboBox1.Items.Count > 0 Then
                    ComboBox1.SelectedIndex = 0
                End If

            Next

        Catch ex As Exception

        End Try

        Try
            ' The trailing backslash is needed because output paths are built by plain
            ' concatenation of this label, the name and an extension.
            Label2path.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic) & "\"
            ' The parts are joined without padding or separators, so month 1 day 12 and month 11
            ' day 2 both give the digits 112.
            TextBox1.Text = "AudioBooks_" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & Now.Second


        Catch ex As Exception

        End Try


    End Sub

    Private Sub TextToAudioFilesDialog_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed

        Try

            spDotNet.SpeakAsyncCancelAll()

            ' Switching output to null before Dispose releases any wave file the synthesizer still
            ' holds open.
            spDotNet.SetOutputToNull()
            spDotNet.Dispose()

        Catch ex As Exception
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try

            Label1.Text = "processing ..to wave audio file"

            If TextBox1.Text.Length < 1 Then

                MsgBox("Audio file name can not be empty", vbInformation, "")
                Exit Sub
            End If


            ' These stay disabled until a completion handler or the Catch re-enables them, because
            ' the completion handlers rebuild the output path from Label2path and TextBox1 and
            ' would otherwise pick up an edited folder or name.
            Button1.Enabled = False
            Button2.Enabled = False
            TextBox1.Enabled = False
            spDotNet.SelectVoice(spDotNetTTs(ComboBox1.SelectedIndex).ToString())

            spDotNet.Volume = 100
            spDotNet.Rate = TrackBar1.Value

            If RadioButton1Wave.Checked Then

                ' A folder label ending in a backslash plus the name book gives that folder's
                ' book.wav; encodePending stays False here, so completion only resets the form.
                sPath = Label2path.Text + TextBox1.Text + ".wav"

                spDotNet.SetOutputToWaveFile(sPath)

                If CheckBox1.Checked = True Then
                    spDotNet.Speak(RichTextBox1.Text)
                Else
                    spDotNet.SpeakAsync(RichTextBox1.Text)
                End If


            End If

            If RadioButton1mp3.Checked Then

                ' A fresh random temp name per run; sPath and tmpPath both point at it, and the
                ' completion handler later passes tmpPath to ConvertWavMP3 as the encoder's input.
                tmpPath = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".wav")
                sPath = tmpPath
                encodePending = True
                spDotNet.SetOutputToWaveFile(sPath)

                If CheckBox1.Checked = True Then
                    spDotNet.Speak(RichTextBox1.Text)
                Else
                    spDotNet.SpeakAsync(RichTextBox1.Text)
                End If

            End If

            If RadioButton1mp4.Checked Then

                ' Same as the mp3 branch; only the encoder and output extension chosen at
                ' completion differ.
                tmpPath = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".wav")
                sPath = tmpPath
                encodePending = True
                spDotNet.SetOutputToWaveFile(sPath)

                If CheckBox1.Checked = True Then
                    spDotNet.Speak(RichTextBox1.Text)
                Else
                    spDotNet.SpeakAsync(RichTextBox1.Text)
                End If

            End If


        Catch ex As Exception

            ' Restores what was disabled above and clears encodePending, so a later completion of
            ' other speech does not encode a file from this failed run.
            Button1.Enabled = True
            Button2.Enabled = True
            TextBox1.Enabled = True
            ProgressBar1.Visible = False
            encodePending = False

            MsgBox(ex.Message)

        End Try


    End Sub

    ''' <summary>
    ''' Acts only when CheckBox1 is checked, the mode in which Button1_Click used the blocking
    ''' Speak, so Ready marks the end of the render. This handler and SpeakCompleted both test and
    ''' clear encodePending, so whichever runs first starts the encoder and the other finds the flag
    ''' False.
    ''' </summary>
    Sub spDotNet_StateChanged(ByVal sender As Object, ByVal e As System.Speech.Synthesis.StateChangedEventArgs) Handles spDotNet.StateChanged

        Try

            If CheckBox1.Checked = True Then

                Select Case e.State

                    Case SynthesizerState.Paused

                    Case SynthesizerState.Ready
                        ' Output must be switched away from the wave file before the encoder opens
                        ' it; it goes back to the speakers for the next preview.
                        spDotNet.SetOutputToDefaultAudioDevice()
                        Label1.Text = "completed.. ready for next task"
                        Button1.Enabled = True
                        Button2.Enabled = True
                        TextBox1.Enabled = True
                        ProgressBar1.Visible = False


                        If RadioButton1mp3.Checked And encodePending Then
                            ' The output name is rebuilt from the current folder label and name
                            ' box, for example folder plus book plus .mp3, while the encoder reads
                            ' tmpPath.
                            Dim mp3Out As String = Label2path.Text + TextBox1.Text + ".mp3"
                            ConvertWavMP3(tmpPath, mp3Out, False, "lame.exe")
                        End If

                        If RadioButton1mp4.Checked And encodePending Then
                            Dim mp4Out As String = Label2path.Text + TextBox1.Text + ".aac"
                            ConvertWavMP3(tmpPath, mp4Out, False, "faac.exe")
                        End If
                        encodePending = False

                    Case SynthesizerState.Speaking
                        Label1.Text = "please wait.. Compatibility mode is have to wait TTS Engine completed reading"


                End Select
            End If
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Finishes a SpeakAsync render: output returns to the speakers first so the temp wave file is
    ''' closed before the encoder opens it, then the same encode step as in spDotNet_StateChanged
    ''' runs. For a preview encodePending is False and only the form is reset.
    ''' </summary>
    Sub spDotNet_SpeakCompleted(ByVal sender As Object, ByVal e As System.Speech.Synthesis.SpeakCompletedEventArgs) Handles spDotNet.SpeakCompleted

        Try

            spDotNet.SetOutputToDefaultAudioDevice()
            Label1.Text = "completed.. ready for next task"

            If RadioButton1Wave.Checked Then

            End If

            If RadioButton1mp3.Checked And encodePending Then
                Dim mp3Out As String = Label2path.Text + TextBox1.Text + ".mp3"
                ConvertWavMP3(tmpPath, mp3Out, False, "lame.exe")
            End If

            If RadioButton1mp4.Checked And encodePending Then
                Dim mp4Out As String = Label2path.Text + TextBox1.Text + ".aac"
                ConvertWavMP3(tmpPath, mp4Out, False, "faac.exe")
            End If
            ' Cleared after the checks so another completion event, or the end of a later preview,
            ' does not encode the same file again.
            encodePending = False


            Button1.Enabled = True
            Button2.Enabled = True
            TextBox1.Enabled = True
            ProgressBar1.Visible = False

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' AudioPosition is the time into the generated audio and x.Seconds only its seconds part (0 to
    ''' 59), so at 1:05 Maximum becomes 35 and Value 5; setting Maximum first, 30 above Value, keeps
    ''' Value within range.
    ''' </summary>
    Sub spDotNet_SpeakProgress(ByVal sender As Object, ByVal e As System.Speech.Synthesis.SpeakProgressEventArgs) Handles spDotNet.SpeakProgress
        Try

            ProgressBar1.Visible = True
            Dim x As TimeSpan
            x = e.AudioPosition
            ProgressBar1.Maximum = 30 + x.Seconds
            ProgressBar1.Value = x.Seconds

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Prepares the shared mp3encoder field to run the encoder hidden with its output streams
    ''' redirected, then starts lamereader on a background thread, which does not keep the
    ''' application alive once the form's thread ends.
    ''' </summary>
    Public Sub StartEncode()
        Try


            mp3encoder.FileName = "lame.exe"
            mp3encoder.UseShellExecute = False
            mp3encoder.RedirectStandardOutput = True
            mp3encoder.RedirectStandardError = True
            mp3encoder.CreateNoWindow = True
            mp3encoder.WorkingDirectory = Application.StartupPath

            mp3Thread = New Threading.Thread(AddressOf lamereader)
            mp3Thread.IsBackground = True
            mp3Thread.Name = "LameReader"
            mp3Thread.Start()

        Catch ex As Exception
            MsgBox(ex.Message, vbInformation, "")
        End Try


    End Sub

    ''' <summary>
    ''' Runs on the LameReader thread; the Try swallows every exception, since an unhandled
    ''' exception on a worker thread would end the whole process.
    ''' </summary>
    Public Sub lamereader()
        Try


            mp3Process.Start()
            Dim s As String = mp3Process.StandardError.ReadLine()
            Do
            Loop While s IsNot Nothing

        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Starts encoderfile from the application folder to turn the wave file input into output; the
    ''' argument layout comes from the radio buttons, not from encoderfile. Both callers pass
    ''' waitFlag False, so it returns once the process starts, and a failed start is swallowed.
    ''' </summary>
    Sub ConvertWavMP3(ByVal input As String, ByVal output As String, ByVal waitFlag As Boolean, ByVal Optional encoderfile As String = "lame.exe")
        Try
            Dim encoderPath As String = Application.StartupPath & "\"
            Dim infilename As String = """ & input & "" "" & output & """

            Dim mp3encoder As New ProcessStartInfo()
            Dim mp3Process As Process

            mp3encoder.WorkingDirectory = encoderPath
            mp3encoder.FileName = encoderfile

            If RadioButton1mp3.Checked = True Then
                ' Input then output, each wrapped in quotes so paths containing spaces stay single
                ' arguments.
                mp3encoder.Arguments = """" & input & """ """ & output & """"
            End If

            If RadioButton1mp4.Checked = True Then
                ' Version flag, then -o with the output path, with the input path last.
                mp3encoder.Arguments = " --mpeg-vers 4 -o """ & output & """ """ & input & """"
            End If

            mp3Process = Process.Start(mp3encoder)
            ' The run's wave file is removed once the encoder has read it and exited.
            mp3Process.EnableRaisingEvents = True
            AddHandler mp3Process.Exited, Sub()
                                              Try
                                                  IO.File.Delete(input)
                                              Catch ex As Exception
                                              End Try
                                          End Sub
            If waitFlag Then
                ' Blocks the calling thread, which for these callers is the UI thread.
                mp3Process.WaitForExit()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' The picked folder gets a trailing backslash to match the path concatenation;
            ' cancelling keeps the previous folder.
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Label2path.Text = FolderBrowserDialog1.SelectedPath & "\"
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub RadioButton1mp3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1mp3.CheckedChanged

        Try


            ' Without the encoder in the application folder the choice falls back to wave;
            ' checking RadioButton1Wave unchecks this button, raising this handler again with
            ' Checked False, which does nothing.
            If RadioButton1mp3.Checked = True Then

                If Not IO.File.Exists(Application.StartupPath & "\lame.exe") Then
                    MsgBox("lame.exe for mp3 audio can not found it", MsgBoxStyle.Exclamation, "error")
                    RadioButton1Wave.Checked = True
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub RadioButton1mp4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1mp4.CheckedChanged

        Try
            ' Same check and fallback as for mp3, for the aac encoder.
            If RadioButton1mp4.Checked = True Then

                If Not IO.File.Exists(Application.StartupPath & "\faac.exe") Then
                    MsgBox("faac.exe for mp4 audio can not found it.Goto Help -> About for more information.", MsgBoxStyle.Exclamation, "error")
                    RadioButton1Wave.Checked = True
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' An emptied name box is refilled with a timestamp name; the assignment raises TextChanged
        ' again, but the new text is not empty, so it stops there.
        If TextBox1.Text.Length <= 0 Then
            TextBox1.Text = "AudioBooks_" & Now.Year & Now.Month & Now.Day & Now.Hour & Now.Minute & Now.Second

        End If

    End Sub
End Class
