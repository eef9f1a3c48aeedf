' Stand-in for Microsoft Word's automation object (ProgId "Word.Application"; the namespace is the one
' Form1.ZoomAndDictionaries.vb imports), which can't be had here.
' Mono's CreateObject looks the ProgId up among the classes of the .dll/.exe files in the program's
' folder, so this library only has to be copied beside the program. It has only the members that
' DocxToXPSForm calls. Saving as RTF hands on to pandoc (Debian package pandoc), which reads .docx
' and .odt; every other file type, and XPS export, is refused with a COMException as Word would fail.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    <ProgId("Word.Application")>
    Public Class Application
        Public ReadOnly Property Documents As New Documents

        Public Sub Quit(Optional ByVal SaveChanges As Object = Nothing)
        End Sub
    End Class

    Public Class Documents
        Public Function Open(ByVal FileName As String) As Document
            Dim ext As String = Path.GetExtension(FileName).ToLower
            If ext <> ".docx" AndAlso ext <> ".odt" Then
                Throw New COMException("Word stand-in: " & ext & " files can not be opened here (only .docx and .odt, through pandoc).")
            End If
            Return New Document With {.FullName = FileName, .InputFormat = ext.Substring(1)}
        End Function
    End Class

    Public Class Document
        Public Property FullName As String
        Friend InputFormat As String

        ''' <summary>FileFormat 6 is wdFormatRTF, the only format written here.</summary>
        Public Sub SaveAs(ByVal FileName As String, ByVal FileFormat As Integer)
            If FileFormat <> 6 Then Throw New COMException("Word stand-in: only RTF (FileFormat 6) can be written here.")
            Dim pinfo As New ProcessStartInfo("pandoc", "-s -f " & InputFormat & " -t rtf -o " & Quote(FileName) & " " & Quote(FullName))
            pinfo.UseShellExecute = False
            pinfo.RedirectStandardError = True
            Dim p As Process = Process.Start(pinfo)
            Dim errtext As String = p.StandardError.ReadToEnd
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New COMException("Word stand-in: pandoc failed. " & errtext)
        End Sub

        Public Sub ExportAsFixedFormat(ByVal OutputFileName As String, ByVal ExportFormat As Integer)
            Throw New COMException("Word stand-in: XPS and PDF export need Microsoft Word; nothing here writes them.")
        End Sub

        ' Windows paths may use "\" as separator; quotes keep spaces inside one argument.
        Private Shared Function Quote(ByVal s As String) As String
            Return """" & s.Replace("\"c, Path.DirectorySeparatorChar).Replace("""", "\""") & """"
        End Function
    End Class

End Namespace
