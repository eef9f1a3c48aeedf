' Stand-in for SAPI's COM interop (SpeechLib), not on Mono: skeleton, to be completed.
Namespace SpeechLib
    Public Enum SpeechStreamFileMode
        SSFMOpenForRead = 0
        SSFMOpenReadWrite = 1
        SSFMCreate = 2
        SSFMCreateForWrite = 3
    End Enum
    Public Enum SpeechRuleState
        SGDSInactive = 0
        SGDSActive = 1
        SGDSActiveWithAutoPause = 3
    End Enum
    Public Enum SpeechRecognitionType
        SRTStandard = 0
        SRTAutopause = 1
        SRTEmulated = 2
    End Enum
    Public Enum SpeechLoadOption
        SLOStatic = 0
        SLODynamic = 1
    End Enum

    Public Interface ISpeechPhraseElement
        ReadOnly Property DisplayText As String
    End Interface
    Public Interface ISpeechPhraseInfo
        ReadOnly Property Elements As IEnumerable
        Function GetText(Optional StartElement As Integer = 0, Optional Elements As Integer = -1, Optional UseReplacements As Boolean = True) As String
    End Interface
    Public Interface ISpeechRecoResult
        ReadOnly Property PhraseInfo As ISpeechPhraseInfo
    End Interface
    Public Interface ISpeechRecoGrammar
        Sub DictationLoad(Optional TopicName As String = "", Optional LoadOption As SpeechLoadOption = SpeechLoadOption.SLOStatic)
        Sub DictationSetState(State As SpeechRuleState)
        Sub DictationUnload()
    End Interface

    Public Class SpFileStream
        Public Sub Open(FileName As String, Optional FileMode As SpeechStreamFileMode = SpeechStreamFileMode.SSFMOpenForRead, Optional DoEvents As Boolean = False)
        End Sub
    End Class

    Public Class SpInProcRecoContext
        Public Event Hypothesis(StreamNumber As Integer, StreamPosition As Object, Result As ISpeechRecoResult)
        Public Event Recognition(StreamNumber As Integer, StreamPosition As Object, RecognitionType As SpeechRecognitionType, Result As ISpeechRecoResult)
        Public Event EndStream(StreamNumber As Integer, StreamPosition As Object, StreamReleased As Boolean)
        Public Function CreateGrammar(Optional GrammarId As Object = 0) As ISpeechRecoGrammar
            Return Nothing
        End Function
    End Class

    Public Class SpInprocRecognizer
        Public Property AudioInputStream As SpFileStream
        Public Function CreateRecoContext() As SpInProcRecoContext
            Return New SpInProcRecoContext()
        End Function
    End Class
End Namespace
