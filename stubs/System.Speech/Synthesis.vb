' Stand-in for Windows' System.Speech.Synthesis, which Mono does not have: a small working
' replacement holding only the members this program calls. The speech is made by Debian's
' espeak-ng library (package libespeak-ng1, reached through P/Invoke). SpeakProgress reports each
' word at its position in the given text, taken from espeak-ng's word events, at the moment the
' audio reaches it. Speaker output is timed by a clock and handed to sox's "play" (package sox);
' where the machine has no sound device the audio is made and not heard. SetOutputToWaveFile
' writes a real 16-bit mono WAV. Events are raised on the synchronization context of the thread
' that called SpeakAsync, or on the calling thread for Speak.
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Namespace System.Speech.Synthesis
    Public Enum SynthesizerState
        Ready
        Speaking
        Paused
    End Enum

    ''' <summary>
    ''' Unlike the .NET Prompt, this one has no public constructor and no IsCompleted property, so a
    ''' prompt can only come from Speak or SpeakAsync.
    ''' </summary>
    Public Class Prompt
        Friend ReadOnly Text As String
        Friend Voice As String
        Friend Rate As Integer
        Friend Volume As Integer
        Friend Output As FileStream
        Friend Cancelled As Boolean
        Friend Sub New(text As String)
            Me.Text = If(text, "")
        End Sub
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

    ''' <summary>
    ''' Unlike the .NET class, there is no PreviousState here; a handler sees only the new State.
    ''' </summary>
    Public Class StateChangedEventArgs
        Inherits EventArgs
        Public Property State As SynthesizerState
    End Class

    ''' <summary>
    ''' Unlike the .NET class, this does not derive from PromptEventArgs, so a handler gets no
    ''' Prompt. Its properties also have public setters.
    ''' </summary>
    Public Class SpeakProgressEventArgs
        Inherits EventArgs
        Public Property CharacterPosition As Integer
        Public Property CharacterCount As Integer
        Public Property Text As String
        Public Property AudioPosition As TimeSpan
    End Class

    ''' <summary>
    ''' Unlike the .NET class, which derives from PromptEventArgs and carries the finished Prompt,
    ''' this one has no Prompt property, and its UserState is always Nothing.
    ''' </summary>
    Public Class SpeakCompletedEventArgs
        Inherits ComponentModel.AsyncCompletedEventArgs
        Public Sub New(err As Exception, cancelled As Boolean)
            MyBase.New(err, cancelled, Nothing)
        End Sub
    End Class

    ''' <summary>espeak-ng's C interface (speak_lib.h). The library is one global engine, so every
    ''' call goes through Gate.</summary>
    Friend Module ESpeak
        Private Const EspeakLib As String = "libespeak-ng.so.1"
        Private Delegate Function SynthCallback(wav As IntPtr, count As Integer, events As IntPtr) As Integer
        <DllImport(EspeakLib)> Private Function espeak_Initialize(output As Integer, buflength As Integer, path As IntPtr, options As Integer) As Integer
        End Function
        <DllImport(EspeakLib)> Private Sub espeak_SetSynthCallback(callback As SynthCallback)
        End Sub
        <DllImport(EspeakLib)> Private Function espeak_SetParameter(parameter As Integer, value As Integer, relative As Integer) As Integer
        End Function
        <DllImport(EspeakLib)> Private Function espeak_SetVoiceByName(name As String) As Integer
        End Function
        <DllImport(EspeakLib)> Private Function espeak_ListVoices(spec As IntPtr) As IntPtr
        End Function
        <DllImport(EspeakLib)> Private Function espeak_Synth(text As Byte(), size As UIntPtr, position As UInteger, positionType As Integer, endPosition As UInteger, flags As UInteger, uid As IntPtr, userData As IntPtr) As Integer
        End Function

        <StructLayout(LayoutKind.Sequential)> Private Structure EspeakEvent
            Public Type, Uid, TextPosition, Length, AudioPosition, Sample As Integer
            Public UserData As IntPtr
            Public Id As Long
        End Structure

        Friend ReadOnly Gate As New Object
        Friend SampleRate As Integer
        Private _voices As Dictionary(Of String, String)
        Private ReadOnly callback As New SynthCallback(AddressOf Collect)
        Private pcm As MemoryStream
        Private words As List(Of Integer())

        ''' <summary>Voice names mapped to espeak-ng voice files, espeak-ng's default voice ("en")
        ''' first. Mbrola voices need a program Debian does not install with espeak-ng; they are
        ''' left out.</summary>
        Friend Function Voices() As Dictionary(Of String, String)
            SyncLock Gate
                If _voices Is Nothing Then
                    SampleRate = espeak_Initialize(2, 0, IntPtr.Zero, &H8000)
                    If SampleRate <= 0 Then Throw New InvalidOperationException("espeak-ng could not start.")
                    espeak_SetSynthCallback(callback)
                    Dim list As New List(Of KeyValuePair(Of String, String))
                    Dim arr As IntPtr = espeak_ListVoices(IntPtr.Zero)
                    Dim v As IntPtr = Marshal.ReadIntPtr(arr)
                    While v <> IntPtr.Zero
                        Dim file As String = Marshal.PtrToStringAnsi(Marshal.ReadIntPtr(v, 2 * IntPtr.Size))
                        If Not file.StartsWith("mb/") Then list.Add(New KeyValuePair(Of String, String)(Marshal.PtrToStringAnsi(Marshal.ReadIntPtr(v)), file))
                        arr += IntPtr.Size
                        v = Marshal.ReadIntPtr(arr)
                    End While
                    _voices = list.OrderBy(Function(p) If(p.Value.EndsWith("/en"), 0, 1)).ToDictionary(Function(p) p.Key, Function(p) p.Value)
                End If
                Return _voices
            End SyncLock
        End Function

        ''' <summary>Speaks text into 16-bit mono samples. Each word comes back as {character
        ''' position, character count, audio position in ms}.</summary>
        Friend Function Synthesize(text As String, voice As String, rate As Integer, volume As Integer, ByRef wordList As List(Of Integer())) As Byte()
            SyncLock Gate
                Dim all = Voices()
                If espeak_SetVoiceByName(If(voice Is Nothing, all.Values.First(), all(voice))) <> 0 Then Throw New ArgumentException("espeak-ng cannot load voice " & voice)
                ' Rate -10..10 spans a third to three times espeak-ng's normal 175 words a minute.
                espeak_SetParameter(1, CInt(175 * 3 ^ (rate / 10)), 0)
                espeak_SetParameter(2, volume, 0)
                pcm = New MemoryStream()
                words = New List(Of Integer())
                Dim bytes = Encoding.UTF32.GetBytes(text & ChrW(0))
                ' espeakCHARS_WCHAR (3) or espeakENDPAUSE (&H1000): positions count characters.
                espeak_Synth(bytes, New UIntPtr(CUInt(bytes.Length)), 0, 1, 0, &H1003UI, IntPtr.Zero, IntPtr.Zero)
                wordList = words
                Return pcm.ToArray()
            End SyncLock
        End Function

        Private Function Collect(wav As IntPtr, count As Integer, events As IntPtr) As Integer
            If wav <> IntPtr.Zero AndAlso count > 0 Then
                Dim buf(count * 2 - 1) As Byte
                Marshal.Copy(wav, buf, 0, buf.Length)
                pcm.Write(buf, 0, buf.Length)
            End If
            Do While events <> IntPtr.Zero
                Dim ev = CType(Marshal.PtrToStructure(events, GetType(EspeakEvent)), EspeakEvent)
                If ev.Type = 0 Then Exit Do
                ' Parts of one written word (digits of a number, halves of a hyphenated word)
                ' come with positions inside it and are left out, as is an empty closing word.
                If ev.Type = 1 AndAlso ev.Length > 0 AndAlso (words.Count = 0 OrElse ev.TextPosition - 1 >= words.Last()(0) + words.Last()(1)) Then
                    words.Add({ev.TextPosition - 1, ev.Length, ev.AudioPosition})
                End If
                events += Marshal.SizeOf(GetType(EspeakEvent))
            Loop
            Return 0
        End Function
    End Module

    Public Class SpeechSynthesizer
        Implements IDisposable
        Public Event StateChanged As EventHandler(Of StateChangedEventArgs)
        Public Event SpeakProgress As EventHandler(Of SpeakProgressEventArgs)
        Public Event SpeakCompleted As EventHandler(Of SpeakCompletedEventArgs)

        ' Audio handed to the player ahead of the clock, so the next sentence is made in time.
        Private Const LeadMs As Integer = 300
        Private Shared noSound As Boolean
        Private _rate As Integer
        Private _volume As Integer = 100
        Private _voice As String
        Private _state As SynthesizerState
        Private ReadOnly queue As New Queue(Of Prompt)
        Private ReadOnly clock As New Stopwatch()
        Private context As SynchronizationContext
        Private worker As Thread
        Private output As FileStream
        Private disposed As Boolean

        Public Property Rate As Integer
            Get
                Return _rate
            End Get
            Set(value As Integer)
                If value < -10 OrElse value > 10 Then Throw New ArgumentOutOfRangeException("value")
                _rate = value
            End Set
        End Property

        Public Property Volume As Integer
            Get
                Return _volume
            End Get
            Set(value As Integer)
                If value < 0 OrElse value > 100 Then Throw New ArgumentOutOfRangeException("value")
                _volume = value
            End Set
        End Property

        Public ReadOnly Property State As SynthesizerState
            Get
                Return _state
            End Get
        End Property

        Public Function GetInstalledVoices() As ReadOnlyCollection(Of InstalledVoice)
            Return New ReadOnlyCollection(Of InstalledVoice)(ESpeak.Voices().Keys.Select(Function(n) New InstalledVoice(New VoiceInfo(n))).ToList())
        End Function

        Public Sub SelectVoice(name As String)
            If Not ESpeak.Voices().ContainsKey(If(name, "")) Then Throw New ArgumentException("No installed voice is named " & name, "name")
            _voice = name
        End Sub

        Private Function NewPrompt(text As String) As Prompt
            Return New Prompt(text) With {.Voice = _voice, .Rate = _rate, .Volume = _volume, .Output = output}
        End Function

        ''' <summary>Speaks to the end before returning; events are raised on this thread.</summary>
        Public Sub Speak(text As String)
            Dim p = NewPrompt(text)
            SyncLock queue
                SetState(SynthesizerState.Speaking, Nothing)
            End SyncLock
            Try
                Run(p, Nothing)
            Finally
                SyncLock queue
                    SetState(SynthesizerState.Ready, Nothing)
                End SyncLock
            End Try
        End Sub

        Public Function SpeakAsync(text As String) As Prompt
            Dim p = NewPrompt(text)
            SyncLock queue
                context = SynchronizationContext.Current
                queue.Enqueue(p)
                If _state = SynthesizerState.Ready Then SetState(SynthesizerState.Speaking, context)
                If worker Is Nothing Then
                    worker = New Thread(AddressOf Work) With {.IsBackground = True, .Name = "SpeechSynthesizer"}
                    worker.Start()
                End If
                Monitor.PulseAll(queue)
            End SyncLock
            Return p
        End Function

        Public Sub SpeakAsyncCancelAll()
            SyncLock queue
                For Each p In queue
                    p.Cancelled = True
                Next
                If _state = SynthesizerState.Paused Then SetState(SynthesizerState.Speaking, context)
                Monitor.PulseAll(queue)
            End SyncLock
        End Sub

        Public Sub Pause()
            SyncLock queue
                If _state <> SynthesizerState.Speaking Then Return
                clock.Stop()
                SetState(SynthesizerState.Paused, context)
                Monitor.PulseAll(queue)
            End SyncLock
        End Sub

        Public Sub [Resume]()
            SyncLock queue
                If _state <> SynthesizerState.Paused Then Return
                clock.Start()
                SetState(SynthesizerState.Speaking, context)
                Monitor.PulseAll(queue)
            End SyncLock
        End Sub

        Public Sub SetOutputToWaveFile(path As String)
            SetOutputToNull()
            ESpeak.Voices()
            output = New FileStream(path, FileMode.Create, FileAccess.Write, FileShare.Read)
            WriteWaveHeader(output)
        End Sub

        ''' <summary>
        ''' Unlike .NET, where SetOutputToNull discards the audio, here clearing the output only
        ''' closes any wave file. Prompts made after this go to the speaker through sox, just as
        ''' they do after SetOutputToDefaultAudioDevice.
        ''' </summary>
        Public Sub SetOutputToNull()
            If output IsNot Nothing Then
                SyncLock output
                    output.Dispose()
                End SyncLock
            End If
            output = Nothing
        End Sub

        Public Sub SetOutputToDefaultAudioDevice()
            SetOutputToNull()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            SpeakAsyncCancelAll()
            SyncLock queue
                disposed = True
                Monitor.PulseAll(queue)
            End SyncLock
            SetOutputToNull()
        End Sub

        ''' <summary>Raises an event on ctx, or at once on this thread when there is none.</summary>
        Private Sub Raise(ctx As SynchronizationContext, action As Action)
            If ctx Is Nothing Then action() Else ctx.Post(Sub(o) action(), Nothing)
        End Sub

        Private Sub SetState(value As SynthesizerState, ctx As SynchronizationContext)
            _state = value
            Dim e As New StateChangedEventArgs With {.State = value}
            Raise(ctx, Sub() RaiseEvent StateChanged(Me, e))
        End Sub

        Private Sub Work()
            Do
                Dim p As Prompt
                Dim ctx As SynchronizationContext
                SyncLock queue
                    Do While queue.Count = 0
                        If disposed Then Return
                        Monitor.Wait(queue)
                    Loop
                    p = queue.Peek()
                    ctx = context
                End SyncLock
                Dim err As Exception = Nothing
                Try
                    Run(p, ctx)
                Catch ex As Exception
                    err = ex
                End Try
                SyncLock queue
                    queue.Dequeue()
                    Dim e As New SpeakCompletedEventArgs(err, p.Cancelled)
                    Raise(ctx, Sub() RaiseEvent SpeakCompleted(Me, e))
                    If queue.Count = 0 Then SetState(SynthesizerState.Ready, ctx)
                End SyncLock
            Loop
        End Sub

        ''' <summary>Speaks one prompt in pieces of about 300 characters ending at a sentence end:
        ''' into the wave file at once, or to the speaker paced by the clock, raising SpeakProgress
        ''' as each word's audio begins.</summary>
        Private Sub Run(p As Prompt, ctx As SynchronizationContext)
            Dim player As Process = Nothing
            Dim startMs As Long = 0
            clock.Restart()
            Try
                For Each m As Match In Regex.Matches(p.Text, "(?:.{300,}?[.!?](?=\s)|.+)\s*", RegexOptions.Singleline)
                    If p.Cancelled Then Exit For
                    If m.Length = 0 Then Continue For
                    Dim words As List(Of Integer()) = Nothing
                    Dim pcm = ESpeak.Synthesize(m.Value, p.Voice, p.Rate, p.Volume, words)
                    Dim endMs = startMs + pcm.Length * 500L \ ESpeak.SampleRate
                    Dim nextWord = 0, written = 0
                    If p.Output IsNot Nothing Then
                        AppendWave(p.Output, pcm)
                        written = pcm.Length
                    ElseIf player Is Nothing AndAlso Not noSound Then
                        player = StartPlayer()
                    End If
                    Do
                        Dim now As Long, upto As Integer
                        SyncLock queue
                            If p.Cancelled Then Exit Do
                            now = If(p.Output Is Nothing, clock.ElapsedMilliseconds, endMs)
                            Do While nextWord < words.Count AndAlso startMs + words(nextWord)(2) <= now
                                Dim w = words(nextWord)
                                Dim e As New SpeakProgressEventArgs With {.CharacterPosition = m.Index + w(0), .CharacterCount = w(1),
                                    .Text = p.Text.Substring(m.Index + w(0), Math.Min(w(1), p.Text.Length - m.Index - w(0))), .AudioPosition = TimeSpan.FromMilliseconds(startMs + w(2))}
                                Raise(ctx, Sub() RaiseEvent SpeakProgress(Me, e))
                                nextWord += 1
                            Loop
                            upto = If(_state = SynthesizerState.Paused, written, CInt(Math.Min(pcm.Length, ((now + LeadMs - startMs) * ESpeak.SampleRate \ 1000) * 2)))
                            If nextWord = words.Count AndAlso written = pcm.Length AndAlso (now >= endMs OrElse m.Index + m.Length < p.Text.Length) Then Exit Do
                            If upto <= written Then Monitor.Wait(queue, 20)
                        End SyncLock
                        If upto > written Then
                            If player IsNot Nothing Then
                                Try
                                    player.StandardInput.BaseStream.Write(pcm, written, upto - written)
                                Catch ex As IOException
                                    noSound = True
                                    player = Nothing
                                End Try
                            End If
                            written = upto
                        End If
                    Loop
                    startMs = endMs
                Next
            Finally
                If player IsNot Nothing Then
                    Try
                        If p.Cancelled Then player.Kill() Else player.StandardInput.Close()
                    Catch ex As Exception
                    End Try
                End If
            End Try
        End Sub

        ''' <summary>sox's "play" reading raw samples from its input; Nothing where sox is missing.</summary>
        Private Shared Function StartPlayer() As Process
            Try
                Dim info As New ProcessStartInfo("play", "-q -t raw -r " & ESpeak.SampleRate & " -e signed -b 16 -c 1 -") With
                    {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardError = True}
                Dim player = Process.Start(info)
                player.BeginErrorReadLine()
                Return player
            Catch ex As Exception
                noSound = True
                Return Nothing
            End Try
        End Function

        Private Shared Sub WriteWaveHeader(fs As FileStream)
            Dim dataBytes = CInt(fs.Length - 44)
            Dim w As New BinaryWriter(fs)
            fs.Position = 0
            w.Write(Encoding.ASCII.GetBytes("RIFF"))
            w.Write(36 + Math.Max(dataBytes, 0))
            w.Write(Encoding.ASCII.GetBytes("WAVEfmt "))
            w.Write(16)
            w.Write(CShort(1))
            w.Write(CShort(1))
            w.Write(ESpeak.SampleRate)
            w.Write(ESpeak.SampleRate * 2)
            w.Write(CShort(2))
            w.Write(CShort(16))
            w.Write(Encoding.ASCII.GetBytes("data"))
            w.Write(Math.Max(dataBytes, 0))
            w.Flush()
        End Sub

        Private Shared Sub AppendWave(fs As FileStream, pcm As Byte())
            SyncLock fs
                fs.Seek(0, SeekOrigin.End)
                fs.Write(pcm, 0, pcm.Length)
                WriteWaveHeader(fs)
                fs.Flush()
            End SyncLock
        End Sub
    End Class
End Namespace
