' Stand-in for SAPI's COM interop (SpeechLib), which Mono does not have: a small working replacement
' with only the members TxtReaderXpress calls. Activating dictation on a file stream recognizes that
' WAV file with Debian's pocketsphinx (through the runner of the System.Speech stand-in) and raises
' Hypothesis and Recognition per phrase, then EndStream, on the SynchronizationContext of the caller
' that activated dictation.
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

    Friend Class PhraseElement
        Implements ISpeechPhraseElement
        Private ReadOnly word As String
        Friend Sub New(word As String)
            Me.word = word
        End Sub
        Public ReadOnly Property DisplayText As String Implements ISpeechPhraseElement.DisplayText
            Get
                Return word
            End Get
        End Property
    End Class

    Friend Class RecoResult
        Implements ISpeechRecoResult, ISpeechPhraseInfo
        Private ReadOnly words() As String
        Friend Sub New(phrase As String)
            words = phrase.Split(" "c)
        End Sub
        Public ReadOnly Property PhraseInfo As ISpeechPhraseInfo Implements ISpeechRecoResult.PhraseInfo
            Get
                Return Me
            End Get
        End Property
        Public ReadOnly Property Elements As IEnumerable Implements ISpeechPhraseInfo.Elements
            Get
                Return words.Select(Function(w) New PhraseElement(w)).ToList
            End Get
        End Property
        ''' <summary>
        ''' UseReplacements is ignored here; the text is always the recognized words joined by
        ''' single spaces.
        ''' </summary>
        Public Function GetText(Optional StartElement As Integer = 0, Optional Elements As Integer = -1, Optional UseReplacements As Boolean = True) As String Implements ISpeechPhraseInfo.GetText
            If Elements < 0 Then Elements = words.Length - StartElement
            Return String.Join(" ", words, StartElement, Elements)
        End Function
    End Class

    Friend Class RecoGrammar
        Implements ISpeechRecoGrammar
        Private ReadOnly context As SpInProcRecoContext
        Private loaded As Boolean
        Friend Sub New(context As SpInProcRecoContext)
            Me.context = context
        End Sub
        ''' <summary>
        ''' TopicName and LoadOption are ignored; loading only permits DictationSetState.
        ''' </summary>
        Public Sub DictationLoad(Optional TopicName As String = "", Optional LoadOption As SpeechLoadOption = SpeechLoadOption.SLOStatic) Implements ISpeechRecoGrammar.DictationLoad
            loaded = True
        End Sub
        Public Sub DictationSetState(State As SpeechRuleState) Implements ISpeechRecoGrammar.DictationSetState
            If Not loaded Then Throw New Runtime.InteropServices.COMException("No dictation is loaded in this grammar.")
            ' SGDSActiveWithAutoPause acts here just like SGDSActive.
            context.SetDictation(State <> SpeechRuleState.SGDSInactive)
        End Sub
        Public Sub DictationUnload() Implements ISpeechRecoGrammar.DictationUnload
            loaded = False
        End Sub
    End Class

    Public Class SpFileStream
        Friend FileName As String
        ''' <summary>
        ''' FileMode and DoEvents are ignored, and the file is neither opened nor checked, unlike
        ''' SAPI, which opens it at once; a missing file shows up only as EndStream with no phrases.
        ''' </summary>
        Public Sub Open(FileName As String, Optional FileMode As SpeechStreamFileMode = SpeechStreamFileMode.SSFMOpenForRead, Optional DoEvents As Boolean = False)
            Me.FileName = FileName
        End Sub
        ''' <summary>pocketsphinx reads the file by its name, so no handle is held here.</summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class SpInProcRecoContext
        Public Event Hypothesis(StreamNumber As Integer, StreamPosition As Object, Result As ISpeechRecoResult)
        Public Event Recognition(StreamNumber As Integer, StreamPosition As Object, RecognitionType As SpeechRecognitionType, Result As ISpeechRecoResult)
        Public Event EndStream(StreamNumber As Integer, StreamPosition As Object, StreamReleased As Boolean)
        Private ReadOnly recognizer As SpInprocRecognizer
        Private active, started As Boolean
        Friend Sub New(recognizer As SpInprocRecognizer)
            Me.recognizer = recognizer
        End Sub
        ''' <summary>
        ''' GrammarId is ignored.
        ''' </summary>
        Public Function CreateGrammar(Optional GrammarId As Object = 0) As ISpeechRecoGrammar
            Return New RecoGrammar(Me)
        End Function

        ''' <summary>The stream is read once, from the first activation; phrases that come while
        ''' dictation is inactive are dropped.</summary>
        Friend Sub SetDictation(isActive As Boolean)
            active = isActive
            If Not isActive OrElse started OrElse recognizer.AudioInputStream Is Nothing Then Return
            started = True
            System.Speech.Recognition.Pocketsphinx.RecognizeAsync(recognizer.AudioInputStream.FileName, Nothing,
                Sub(phrase)
                    If Not active Then Return
                    Dim result As New RecoResult(phrase)
                    ' StreamPosition is always 0 here, where SAPI reports the position in the
                    ' audio.
                    RaiseEvent Hypothesis(1, 0, result)
                    RaiseEvent Recognition(1, 0, SpeechRecognitionType.SRTStandard, result)
                End Sub,
                Sub() RaiseEvent EndStream(1, 0, True))
        End Sub
    End Class

    Public Class SpInprocRecognizer
        Public Property AudioInputStream As SpFileStream
        Public Function CreateRecoContext() As SpInProcRecoContext
            Return New SpInProcRecoContext(Me)
        End Function
    End Class
End Namespace
