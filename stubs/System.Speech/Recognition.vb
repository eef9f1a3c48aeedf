' Stand-in for Windows' System.Speech.Recognition (not on Mono): skeleton, to be completed.
Namespace System.Speech.Recognition
    Public Enum RecognizeMode
        [Single]
        Multiple
    End Enum

    Public Class Choices
        Public Sub New()
        End Sub
        Public Sub Add(ParamArray phrases() As String)
        End Sub
    End Class

    Public Class GrammarBuilder
        Public Sub AppendDictation()
        End Sub
        Public Sub Append(alternateChoices As Choices)
        End Sub
    End Class

    Public Class Grammar
        Public Sub New(builder As GrammarBuilder)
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
        Public Sub SetInputToDefaultAudioDevice()
        End Sub
        Public Sub UnloadAllGrammars()
        End Sub
        Public Sub LoadGrammar(g As Grammar)
        End Sub
        Public Sub RecognizeAsync(mode As RecognizeMode)
        End Sub
        Public Sub RecognizeAsyncStop()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SpeechRecognizer
        Inherits SpeechRecognitionEngine
    End Class
End Namespace
