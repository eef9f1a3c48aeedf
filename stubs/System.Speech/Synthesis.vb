' Stand-in for Windows' System.Speech.Synthesis (not on Mono): skeleton, to be completed.
Namespace System.Speech.Synthesis
    Public Enum SynthesizerState
        Ready
        Speaking
        Paused
    End Enum

    Public Class Prompt
    End Class

    Public Class VoiceInfo
        Private _name As String
        Friend Sub New(name As String)
            _name = name
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property
    End Class

    Public Class InstalledVoice
        Private _info As VoiceInfo
        Friend Sub New(info As VoiceInfo)
            _info = info
        End Sub
        Public ReadOnly Property VoiceInfo As VoiceInfo
            Get
                Return _info
            End Get
        End Property
    End Class

    Public Class StateChangedEventArgs
        Inherits EventArgs
        Public Property State As SynthesizerState
        Public Property PreviousState As SynthesizerState
    End Class

    Public Class SpeakProgressEventArgs
        Inherits EventArgs
        Public Property CharacterPosition As Integer
        Public Property CharacterCount As Integer
        Public Property Text As String
        Public Property AudioPosition As TimeSpan
    End Class

    Public Class SpeakCompletedEventArgs
        Inherits ComponentModel.AsyncCompletedEventArgs
        Public Sub New(err As Exception, cancelled As Boolean)
            MyBase.New(err, cancelled, Nothing)
        End Sub
    End Class

    Public Class SpeechSynthesizer
        Implements IDisposable
        Public Event StateChanged As EventHandler(Of StateChangedEventArgs)
        Public Event SpeakProgress As EventHandler(Of SpeakProgressEventArgs)
        Public Event SpeakCompleted As EventHandler(Of SpeakCompletedEventArgs)
        Public Property Rate As Integer
        Public Property Volume As Integer = 100
        Public ReadOnly Property State As SynthesizerState
        Public Function GetInstalledVoices() As Collections.ObjectModel.ReadOnlyCollection(Of InstalledVoice)
            Throw New NotImplementedException()
        End Function
        Public Sub SelectVoice(name As String)
        End Sub
        Public Sub Speak(text As String)
        End Sub
        Public Function SpeakAsync(text As String) As Prompt
            Return New Prompt()
        End Function
        Public Sub SpeakAsyncCancelAll()
        End Sub
        Public Sub Pause()
        End Sub
        Public Sub [Resume]()
        End Sub
        Public Sub SetOutputToWaveFile(path As String)
        End Sub
        Public Sub SetOutputToNull()
        End Sub
        Public Sub SetOutputToDefaultAudioDevice()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
