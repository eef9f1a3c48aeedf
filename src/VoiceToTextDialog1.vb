Imports System.Speech.Recognition

''' <summary>
''' Microphone twin of WaveToTextDialog1: dictation from the default audio device goes into the
''' editor, and OK saves it for Form1 to open.
''' </summary>
Public Class VoiceToTextDialog1
    Dim recognizer As SpeechRecognitionEngine

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Try 'save the file
            ' The file is overwritten on every OK. Passing only a path to SaveFile writes RTF.
            RichTextBox1.SaveFile(Application.StartupPath & "\voiceTotxt.rtf")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "")
        End Try
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Button1.Enabled = False
            recognizer = New SpeechRecognitionEngine()
            AddHandler recognizer.SpeechRecognized, Sub(s, ev) RichTextBox1.AppendText(ev.Result.Text & " ")
            recognizer.SetInputToDefaultAudioDevice()
            recognizer.LoadGrammar(New DictationGrammar())
            recognizer.RecognizeAsync(RecognizeMode.Multiple)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub VoiceToTextDialog1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If recognizer IsNot Nothing Then recognizer.RecognizeAsyncStop()
    End Sub
End Class
