Imports System.Runtime.InteropServices

<Assembly: TestFramework("TxtReaderXpress.Tests.ProgramHost", "TxtReaderXpress.Tests")>
' The program has one UI thread: tests drive Form1 one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Puts the test process where the program stands when it starts, before any test runs: the test
''' host is a program of the SDK, so its command line (which Mono's Application.StartupPath reads)
''' is made the program's own exe beside the tests, where the build copies the program's data
''' files; and threads run under Windows authentication, as My.Application sets it.
''' </summary>
Public Class ProgramHost
    Inherits Xunit.Sdk.XunitTestFramework

    <DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(ByVal argc As Integer, ByVal argv As String()) As Integer
    End Function

    Public Sub New(ByVal sink As Xunit.Abstractions.IMessageSink)
        MyBase.New(sink)
        StartAsTheProgram()
    End Sub

    Friend Shared Sub StartAsTheProgram()
        ' CodeBase, not Location: the runner loads a shadow copy of the tests from a temporary folder.
        Dim exe As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(ProgramHost).Assembly.CodeBase).LocalPath), "TxtReaderXpress.exe")
        If Application.ExecutablePath <> exe Then mono_runtime_set_main_args(1, New String() {exe})
        AppDomain.CurrentDomain.SetPrincipalPolicy(System.Security.Principal.PrincipalPolicy.WindowsPrincipal)
        Threading.Thread.CurrentPrincipal = New System.Security.Principal.WindowsPrincipal(System.Security.Principal.WindowsIdentity.GetCurrent())
    End Sub
End Class
