' Handles application-level events: startup, network availability changes and unhandled
' exceptions. On startup a .pdb file beside the executable marks a debug run. A debug run tags
' Form1's title and shows an extra menu item. Otherwise the exception handler is attached, which
' relaunches the executable matching the process bitness and then closes Form1. Startup also
' empties the cache folder and starts two dispatcher timers. The network handlers set the tooltip
' of Form1's connection label, and SetConnectionStatus also swaps its icon.
Imports System.Windows
Imports System.Data
Imports System.Security.Cryptography
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Net.NetworkInformation
Imports System.Windows.Forms
Imports System.IO
Imports System.Windows.Threading
Imports Microsoft.Win32
Namespace My
Partial Class MyApplication
    Private WithEvents timer1 As System.Windows.Threading.DispatcherTimer
    Private WithEvents timer2 As System.Windows.Threading.DispatcherTimer
    Private WithEvents timer3 As System.Windows.Threading.DispatcherTimer
    Dim clientname() As String


    ''' <summary>
    ''' Takes the folder of the running process's main module, so C:\Apps\x.exe gives C:\Apps.
    ''' </summary>
    Function StartupPath() As String
        Return System.IO.Path.GetDirectoryName( _
           System.Diagnostics.Process.GetCurrentProcess.MainModule.FileName)
    End Function

    ''' <summary>
    ''' Read once when the instance is built; UpdateStatus and SetConnectionStatus take their own
    ''' connected parameter, which hides this field.
    ''' </summary>
    Private connected As Boolean = NetworkInterface.GetIsNetworkAvailable

    ' The network addresses changed, so update the status.
    Private WithEvents NetworkChange As NetworkChange

    Public Sub OnAvailabilityChanged(ByVal sender As Object, ByVal args As NetworkAvailabilityEventArgs) Handles NetworkChange.NetworkAvailabilityChanged
        UpdateStatus(args.IsAvailable)
    End Sub

    ''' <summary>
    ''' Changes only the label's tooltip and leaves its image as it was.
    ''' </summary>
    Sub UpdateStatus(ByVal connected As Boolean)
        With Form1.ToolStripLabel7LanConnetion
            If connected = True Then
                .ToolTipText = My.Resources.ConnectedText
            Else
                .ToolTipText = My.Resources.DisconnectedText
            End If
        End With
    End Sub
    ''' <summary>
    ''' Any exception from reaching Form1's label is swallowed, so a status update can never end the
    ''' program.
    ''' </summary>
    Private Sub MyApplication_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged
        Try
            With Form1.ToolStripLabel7LanConnetion
                If e.IsNetworkAvailable = True Then
                    .ToolTipText = My.Resources.ConnectedText
                Else
                    .ToolTipText = My.Resources.DisconnectedText
                End If
            End With
        Catch ex As Exception
        End Try

    End Sub
    Private Sub MyApplication_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As System.Net.NetworkInformation.NetworkAvailabilityEventArgs)
        If e.IsAvailable = True Then
        End If
    End Sub
    ''' <summary>
    ''' Sets both the icon and the tooltip, so the label's picture and text always agree.
    ''' </summary>
    Sub SetConnectionStatus(ByVal connected As Boolean)
        Try

            With Form1.ToolStripLabel7LanConnetion
                If connected = True Then
                    .Image = My.Resources.connected.ToBitmap
                    .ToolTipText = My.Resources.ConnectedText
                Else
                    .Image = My.Resources.disconnected.ToBitmap
                    .ToolTipText = My.Resources.DisconnectedText
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Has no Handles clause and is attached only at startup when no .pdb is present.
    ''' </summary>
    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs)
        Try

            ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one, so the executable
            ' matching the current bitness is relaunched from the program's own folder.
            Select Case IntPtr.Size
                Case 4
                    Process.Start(System.Windows.Forms.Application.StartupPath & "\TxtReaderXpress 32bit.exe")
                Case 8
                    Process.Start(System.Windows.Forms.Application.StartupPath & "\TxtReaderXpress.exe")
            End Select
        Catch ex As Exception
            ' If starting the bitness-specific executable throws, the 64-bit file name is tried as
            ' a fallback.
            Try
                Process.Start(System.Windows.Forms.Application.StartupPath & "\TxtReaderXpress.exe")
            Catch ex1 As Exception

            End Try
        End Try

        ' Runs whether or not the relaunch succeeded, so the failing instance closes its form
        ' after the new process has been started.
        Try
            With Form1
                .closenow()
            End With
        Catch ex2 As Exception
        End Try
    End Sub
    Protected Sub MyApplication_Startup(ByVal sender As System.Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

        clientname = My.User.Name.Split("\"c)

        Try
            ' The .pdb file sitting beside the program is what separates a debug run from a
            ' release run.
            Dim pdbPath As String = System.Windows.Forms.Application.StartupPath & "\TxtReaderXpress.pdb"
            If File.Exists(pdbPath) Then
                With Form1
                    .Text = .Text & "-debug-"
                End With
                Form1.UpdatedEnglishWordListToolStripMenuItem.Visible = True
            Else
                AddHandler UnhandledException, AddressOf MyApplication_UnhandledException
                Form1.UpdatedEnglishWordListToolStripMenuItem.Visible = False
            End If
        Catch ex As Exception
        End Try
        Try
            ' The cache folder beside the program is deleted on every start. Errors such as locked
            ' files are ignored so startup continues.
            Dim cacheFolder As String = System.Windows.Forms.Application.StartupPath & "\cache\"
            If System.IO.Directory.Exists(cacheFolder) Then
                System.IO.Directory.Delete(cacheFolder, True)
            End If
        Catch ex As Exception
        End Try

        ' timer1 ticks every 30 seconds and timer3 every 120 seconds, both on the UI dispatcher.
        ' They start only after the cache folder has been cleared.
        timer1 = New DispatcherTimer()
        timer1.IsEnabled = True
        timer1.Interval = TimeSpan.FromSeconds(30)
        timer1.Start()

        timer3 = New DispatcherTimer
        timer3.IsEnabled = True
        timer3.Interval = TimeSpan.FromSeconds(120)
        timer3.Start()

    End Sub
    Public Sub Tick2(ByVal sender As Object, ByVal e As EventArgs) Handles timer2.Tick
    End Sub

End Class
End Namespace
