' Stand-in for the Windows pdftotext.exe that the program runs from its own folder (New Document >
' Pdf to Text Document). It hands the same arguments on to Debian's pdftotext (package poppler-utils)
' and returns its exit code. "\" in the arguments is read as the Windows path separator.
Imports System.IO

Friend Module pdftotext
    Function Main(ByVal args() As String) As Integer
        Dim argus As String = String.Join(" ", args.Select(Function(a) """" & a.Replace("\"c, Path.DirectorySeparatorChar).Replace("""", "\""") & """"))
        Dim pinfo As New ProcessStartInfo("pdftotext", argus)
        pinfo.UseShellExecute = False
        Dim p As Process = Process.Start(pinfo)
        p.WaitForExit()
        Return p.ExitCode
    End Function
End Module
