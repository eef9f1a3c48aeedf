' Turns a chosen wave file into text by speech dictation, then spell-checks that text against a
' word list. Button1 stores the file path in Label2, and Button2 starts asynchronous recognition
' that appends phrases to RichTextBox1. Button2 also loads the word list on a background thread
' into EnglishDic. Button3 binds that list to ListBox1EnglishWord and rebuilds the text word by
' word through GetTheSearchText, which appends to htmlTxt and colours unmatched words red for
' WebBrowser1. The expected order is Button1, Button2, waiting for the loader, then Button3.
Imports System.IO
Imports System.Speech
Imports System.Speech.Recognition

Public Class WaveToTextDialog1
    ''' <summary>
    ''' Held as fields so the recognizer and its grammar stay referenced after TranscribeAudioFile
    ''' returns while recognition keeps running.
    ''' </summary>
    Dim recognizer As SpeechRecognizer
    Dim grammar As Grammar

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Try 'save the file
            ' Overwrites the same file in the startup folder each time; if saving fails the
            ' message is shown but the dialog still closes with OK.
            RichTextBox1.SaveFile(Application.StartupPath & "\wavTotxt.rtf")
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

    ReadOnly Property GetTheText() As String
        Get
            ' Plain text only; any formatting in the editor is dropped.
            Return RichTextBox1.Text
        End Get
    End Property

    Sub TranscribeAudioFile(ByVal fName As String)
        Try
            ' Each recognized phrase is appended to the editor, followed by one space.
            recognizer = New SpeechRecognizer()
            grammar = New DictationGrammar()
            AddHandler recognizer.SpeechRecognized, Sub(s, e) RichTextBox1.AppendText(e.Result.Text & " ")
            recognizer.LoadGrammar(grammar)
            recognizer.SetInputToWaveFile(fName)
            ' Multiple mode keeps recognizing until the input ends, and the call returns at once,
            ' so text arrives after this method has returned.
            recognizer.RecognizeAsync(RecognizeMode.Multiple)
        Catch ex As System.Runtime.InteropServices.COMException
            ' Only COM errors are caught here; other exceptions go to the caller.
            System.Diagnostics.Debug.WriteLine(ex.ToString)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Label2 changes only when the user confirms, so cancelling keeps the earlier choice.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.DefaultExt = ".wav"
            OpenFileDialog1.Filter = "Wave files (.wav)|*.wav"
            OpenFileDialog1.FilterIndex = 1
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Label2.Text = OpenFileDialog1.FileName
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' This is the only place htmlTxt is cleared; each Button3 pass appends to it.
            htmlTxt = ""
            ' Label2's text is the chosen path; before any file is picked it fails this check.
            Dim isFileExist As Boolean = IO.File.Exists(Label2.Text)
            If isFileExist Then
                Button2.Enabled = False
                ProgressBar1.Visible = True
                ' Returns before transcription finishes, so the steps below run while text is
                ' still arriving.
                TranscribeAudioFile(Label2.Text)
                GroupBox2.Enabled = True
                SplitContainer1.Panel2Collapsed = False
                ' The word list loads at the same time as recognition runs.
                LoadTheDictionaries()
            Else
                MsgBox("Sorry, where is the wave file?", MsgBoxStyle.Question, "File Not Found")
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub WaveToTextDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The spelling panel stays hidden until Button2 shows it.
            SplitContainer1.Panel2Collapsed = True
        Catch ex As Exception

        End Try
    End Sub
    Dim EnglishDic As New ArrayList
    Dim htmlTxt As String = ""
    Sub LoadTheDictionaries()
        Try
            ' As a background thread it will not keep the process alive. EnglishDic gets the whole
            ' sorted list in one step at the end, so Button3 never binds a list still being filled.
            Dim th As New Threading.Thread(AddressOf LoadTheDicData)
            th.IsBackground = True
            th.Priority = Threading.ThreadPriority.Normal
            th.Start()
        Catch ex As Exception

        End Try
    End Sub
    Sub LoadTheDicData()
        Try
            Dim wordListPath As String = Application.StartupPath & "\dictionaries\English\English Word List.txt"
            Dim wordListExists As Boolean = IO.File.Exists(wordListPath)
            ' With no word list EnglishDic stays empty, and Button3 keeps showing its loading
            ' message.
            If wordListExists = False Then Exit Sub
            ' Default is the system ANSI code page, not UTF-8.
            Dim myDic As New StreamReader(wordListPath, System.Text.Encoding.Default)
            Dim words As New ArrayList
            ' Peek returns -1 at end of stream.
            Do While myDic.Peek >= 0
                Dim readText As String = ""
                ' Trimming and the length test drop blank and whitespace-only lines.
                readText = myDic.ReadLine.Trim
                If readText.Length > 0 Then
                    words.Add(readText)
                End If
            Loop
            myDic.Close()
            ' FindStringExact returns the first match, so sorting makes that the alphabetically
            ' first entry.
            words.Sort()
            ' Adds to whatever EnglishDic already holds.
            EnglishDic.AddRange(words)
        Catch ex As Exception

        End Try
    End Sub

  
    ''' <summary>
    ''' Returns the list's own spelling when found, otherwise the input unchanged, and appends to
    ''' htmlTxt either way. For example, with "hello" at index 5, "hello" selects item 5 and adds "
    ''' hello". A missing "helo" adds " &lt;font color=red&gt;helo&lt;/font&gt;" and comes back as
    ''' "helo". An empty string or an empty list adds nothing.
    ''' </summary>
    Function GetTheSearchText(ByVal txt As String) As String
        Dim thetext As String = txt
        Try
            If ListBox1EnglishWord.Items.Count > 0 Then
                If txt <> String.Empty Then
                    ' FindStringExact is a case-insensitive whole-word match, so "hel" is not taken
                    ' for "hello" and is marked as misspelled.
                    Dim id As Integer = ListBox1EnglishWord.FindStringExact(txt)
                    If id <> -1 Then
                        ' Selecting the match also scrolls the list to it.
                        ListBox1EnglishWord.SelectedIndex = id
                        thetext = ListBox1EnglishWord.Items.Item( _
                                               ListBox1EnglishWord.SelectedIndex _
                                            ).ToString()
                        htmlTxt = htmlTxt & " " & thetext
                    Else
                        htmlTxt = htmlTxt & " <font color=red>" & txt & "</font>"
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
        Return thetext
    End Function

    Sub ScrollABit(ByVal id As Integer)
        Try
            ' Selects the item after id; an index past the end throws, and the exception is
            ' swallowed.
            ListBox1EnglishWord.SelectedIndex = id + 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            If ListBox1EnglishWord.Items.Count <= 0 And EnglishDic.Count > 0 Then
                ' This binds only once, when the loader has filled the list. ArrayList raises no
                ' change events, so later additions are not shown.
                ListBox1EnglishWord.DataSource = EnglishDic
            End If
        Catch ex As Exception

        End Try

        Try
            If ListBox1EnglishWord.Items.Count <= 0 Then
                MsgBox("loading the dictionary first", MsgBoxStyle.Information, "Checked the English Spelling Check")
                Exit Sub
            End If

            'start checking

            Dim myTxt As String = RichTextBox1.Text
            RichTextBox1.Clear()
            ' Splitting on single spaces keeps empty entries, so "a  b" gives {"a","","b"} and is
            ' rebuilt as "a  b ".
            Dim strTxt() As String = myTxt.Split(New Char() {" "c})
            ' One progress step per split entry.
            ProgressBar1.Maximum = strTxt.Length
            ProgressBar1.Value = 0
            For i As Integer = 0 To strTxt.Length - 1 Step 1
                ' Lower-casing here means the rebuilt text loses its original capitals.
                Dim mystr As String = GetTheSearchText(strTxt(i).Trim.ToLower)
                ProgressBar1.PerformStep()
                RichTextBox1.AppendText(mystr & " ")
            Next
            ProgressBar1.Value = 0
            ' Shows everything appended since Button2 last cleared htmlTxt, so a second click
            ' shows both passes.
            WebBrowser1.DocumentText = htmlTxt
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
End Class
