' Stand-in for Windows' System.Speech.Recognition, which Mono does not have: a small working
' replacement with only the members TxtReaderXpress calls. Recognition hands on to Debian's
' pocketsphinx (pocketsphinx_continuous with the pocketsphinx-en-us model), after sox has turned the
' audio into the 16 kHz mono it wants; a grammar built from Choices restricts it to those words.
' The default audio device (a microphone) is not rebuilt: its stand-in takes its audio from the WAV
' file named by the environment variable SPEECH_MICROPHONE_WAV; with none there is no audio and
' nothing is recognized. Events are raised on the SynchronizationContext of the caller that started
' recognition. SAPI's stand-in (Interop.SpeechLib) shares the pocketsphinx runner below.
Imports System.Runtime.CompilerServices
<Assembly: InternalsVisibleTo("Interop.SpeechLib")>

Namespace System.Speech.Recognition
    Friend Module Pocketsphinx
        Private Const Model As String = "/usr/share/pocketsphinx/model/en-us/"

        ''' <summary>Recognizes the WAV file on a worker thread, then hands each phrase and at last
        ''' the end of the audio to the caller's SynchronizationContext (or to the worker).</summary>
        Friend Sub RecognizeAsync(wavFile As String, words As ICollection(Of String), onPhrase As Action(Of String), onEnd As Action)
            Dim context = Threading.SynchronizationContext.Current
            Dim post = Sub(a As Action)
                           If context Is Nothing Then a() Else context.Post(Sub(s) a(), Nothing)
                       End Sub
            Dim worker As New Threading.Thread(
                Sub()
                    For Each phrase In Recognize(wavFile, words)
                        post(Sub() onPhrase(phrase))
                    Next
                    If onEnd IsNot Nothing Then post(onEnd)
                End Sub)
            worker.IsBackground = True
            worker.Start()
        End Sub

        ''' <summary>One phrase per utterance that pocketsphinx finds in the file.</summary>
        Private Function Recognize(wavFile As String, words As ICollection(Of String)) As List(Of String)
            Dim phrases As New List(Of String)
            If String.IsNullOrEmpty(wavFile) OrElse Not IO.File.Exists(wavFile) Then Return phrases
            Dim tmp As String = IO.Path.GetTempFileName()
            Try
                ' No dither keeps results repeatable; half a second of silence each side lets
                ' pocketsphinx find where speech starts and ends.
                Run("sox", "-D " & Quote(wavFile) & " -r 16000 -c 1 -b 16 " & Quote(tmp & ".wav") & " pad 0.5 0.5")
                Dim args As String = "-logfn /dev/null -infile " & Quote(tmp & ".wav")
                If words IsNot Nothing Then
                    ' pocketsphinx refuses a grammar word its dictionary lacks, so those are left out.
                    Dim known As New HashSet(Of String)
                    For Each line In IO.File.ReadLines(Model & "cmudict-en-us.dict")
                        known.Add(line.Substring(0, line.IndexOf(" "c)))
                    Next
                    Dim usable = words.Select(Function(w) w.Trim.ToLower).Where(Function(w) known.Contains(w)).Distinct.ToArray
                    If usable.Length = 0 Then Return phrases
                    IO.File.WriteAllText(tmp, "#JSGF V1.0;" & vbLf & "grammar words;" & vbLf &
                                         "public <s> = ( " & String.Join(" | ", usable) & " )* ;" & vbLf)
                    args &= " -jsgf " & Quote(tmp)
                End If
                For Each line In Run("pocketsphinx_continuous", args).Split(ControlChars.Lf)
                    If line.Trim.Length > 0 Then phrases.Add(line.Trim)
                Next
            Finally
                IO.File.Delete(tmp)
                IO.File.Delete(tmp & ".wav")
            End Try
            Return phrases
        End Function

        Private Function Quote(path As String) As String
            Return """" & path & """"
        End Function

        Private Function Run(fileName As String, args As String) As String
            Dim info As New Diagnostics.ProcessStartInfo(fileName, args)
            info.UseShellExecute = False
            info.RedirectStandardOutput = True
            Using p = Diagnostics.Process.Start(info)
                Dim output As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                Return output
            End Using
        End Function
    End Module

    Public Enum RecognizeMode
        [Single]
        Multiple
    End Enum

    Public Class Choices
        Friend ReadOnly Phrases As New List(Of String)
        Public Sub Add(ParamArray phrases() As String)
            Me.Phrases.AddRange(phrases)
        End Sub
    End Class

    Public Class GrammarBuilder
        ''' <summary>Nothing while the builder holds dictation only.</summary>
        Friend Words As List(Of String)
        Public Sub AppendDictation()
        End Sub
        Public Sub Append(alternateChoices As Choices)
            If Words Is Nothing Then Words = New List(Of String)
            Words.AddRange(alternateChoices.Phrases)
        End Sub
    End Class

    Public Class Grammar
        Friend Words As List(Of String)
        Public Sub New(builder As GrammarBuilder)
            Words = builder.Words
        End Sub
        Protected Sub New()
        End Sub
        Public Property Enabled As Boolean = True
        Public Property Name As String
    End Class

    Public Class DictationGrammar
        Inherits Grammar
        Public Sub New()
        End Sub
    End Class

    Public Class RecognitionResult
        Public Property Text As String
    End Class

    Public Class RecognitionEventArgs
        Inherits EventArgs
        Public Property Result As RecognitionResult
    End Class
    Public Class SpeechRecognizedEventArgs
        Inherits RecognitionEventArgs
    End Class
    Public Class SpeechHypothesizedEventArgs
        Inherits RecognitionEventArgs
    End Class
    Public Class SpeechDetectedEventArgs
        Inherits EventArgs
    End Class

    Public Class SpeechRecognitionEngine
        Implements IDisposable
        Public Event SpeechRecognized As EventHandler(Of SpeechRecognizedEventArgs)
        Public Event SpeechHypothesized As EventHandler(Of SpeechHypothesizedEventArgs)
        Public Event SpeechDetected As EventHandler(Of SpeechDetectedEventArgs)
        Private input As String
        Private ReadOnly grammars As New List(Of Grammar)
        Private running As Boolean

        Public Sub SetInputToDefaultAudioDevice()
            input = Environment.GetEnvironmentVariable("SPEECH_MICROPHONE_WAV")
        End Sub
        Public Sub SetInputToWaveFile(path As String)
            input = path
        End Sub
        Public Sub UnloadAllGrammars()
            grammars.Clear()
        End Sub
        Public Sub LoadGrammar(g As Grammar)
            grammars.Add(g)
        End Sub

        ''' <summary>Single stops after the first phrase; Multiple goes on to the end of the audio.</summary>
        Public Sub RecognizeAsync(mode As RecognizeMode)
            Dim enabled = grammars.Where(Function(g) g.Enabled).ToList
            If enabled.Count = 0 Then Return
            ' Dictation in any enabled grammar leaves recognition free; otherwise their words bound it.
            Dim words As List(Of String) = Nothing
            If Not enabled.Any(Function(g) g.Words Is Nothing) Then words = enabled.SelectMany(Function(g) g.Words).ToList
            running = True
            Pocketsphinx.RecognizeAsync(input, words,
                Sub(phrase)
                    If Not running Then Return
                    If mode = RecognizeMode.Single Then running = False
                    Dim result As New RecognitionResult With {.Text = phrase}
                    RaiseEvent SpeechDetected(Me, New SpeechDetectedEventArgs())
                    RaiseEvent SpeechHypothesized(Me, New SpeechHypothesizedEventArgs With {.Result = result})
                    RaiseEvent SpeechRecognized(Me, New SpeechRecognizedEventArgs With {.Result = result})
                End Sub, Nothing)
        End Sub
        Public Sub RecognizeAsyncStop()
            running = False
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            running = False
        End Sub
    End Class

    Public Class SpeechRecognizer
        Inherits SpeechRecognitionEngine
    End Class
End Namespace
