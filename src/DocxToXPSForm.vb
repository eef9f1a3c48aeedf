''' <summary>
''' Modeless progress form that converts a Word document through Word, late-bound. The caller shows
''' it and never closes it: it closes itself once the file is written, and otherwise stays open with
''' the failure message.
''' </summary>
Public Class DocxToXPSForm

    ''' <summary>
    ''' ext ".rtf" saves an RTF copy, any other value exports XPS. True only when Word wrote the
    ''' file at target.
    ''' </summary>
    Public Function ExportXPS(ByVal source As String, ByVal target As String, ByVal ext As String) As Boolean
        Dim wordapp As Object = Nothing
        Dim done As Boolean = False
        Try
            Label1.Text = "Converting " & IO.Path.GetFileName(source) & " to " & ext & " with Microsoft Word, please wait..."
            Me.Refresh()
            wordapp = CreateObject("Word.Application")
            Dim doc As Object = wordapp.Documents.Open(source)
            If ext = ".rtf" Then
                doc.SaveAs(target, 6) ' wdFormatRTF
            Else
                doc.ExportAsFixedFormat(target, 1) ' wdExportFormatXPS
            End If
            done = IO.File.Exists(target)
        Catch ex As Exception
            Label1.Text = "Sorry, " & IO.Path.GetFileName(source) & " can not be converted to " & ext & " format." & vbCrLf & vbCrLf & ex.Message
        Finally
            If wordapp IsNot Nothing Then wordapp.Quit(False)
        End Try
        If done Then
            Me.Close()
        Else
            ProgressBar1.Style = ProgressBarStyle.Blocks
        End If
        Return done
    End Function

End Class
