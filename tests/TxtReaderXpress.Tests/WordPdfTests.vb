Imports System.Linq
Imports TxtReaderXpress

''' <summary>
''' Word-family documents converted through Word (here the Word.Application stand-in, pandoc) and
''' New Document > Pdf to Text Document (here the pdftotext.exe stand-in, poppler's pdftotext).
''' </summary>
Public Class WordPdfTests

    ''' <summary>A document of one line that pandoc writes in the format of the name's extension.</summary>
    Private Shared Function MakeDocument(ByVal name As String, ByVal text As String) As String
        ' Each document gets its own random temp folder. The pandoc command-line tool converts a
        ' one-line markdown file into the format of the target's extension. WaitForExit makes sure
        ' the file is complete before it is returned.
        Dim folder As String = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)
        Directory.CreateDirectory(folder)
        Dim md As String = Path.Combine(folder, "in.md")
        File.WriteAllText(md, text)
        Dim target As String = Path.Combine(folder, name)
        Process.Start(New ProcessStartInfo("pandoc", """" & md & """ -o """ & target & """") With {.UseShellExecute = False}).WaitForExit()
        Return target
    End Function

    ''' <summary>Starts Form1 behind its trial check (answered with Cancel, the one-hour demo) and runs the job.</summary>
    Private Shared Sub WithForm1(ByVal job As Action(Of Form1))
        ' The trial dialog is handled as in WordListTests: Cancel is answered, then messages are
        ' pumped until Timer_demo is on or 6000 ms have passed.
        ResourceTests.WithForm1(Sub(f)
                                    ResourceTests.Answer(Sub(d) DirectCast(d, demo_startup).Cancel_Button.PerformClick())
                                    Dim sw As Stopwatch = Stopwatch.StartNew
                                    Do Until f.Timer_demo.Enabled OrElse sw.ElapsedMilliseconds > 6000
                                        Application.DoEvents()
                                        Threading.Thread.Sleep(5)
                                    Loop
                                    job(f)
                                End Sub)
    End Sub

    Private Shared Function RichTextTab(ByVal f As Form1, ByVal fileName As String) As RichTextBox
        ' The tab is found by the end of its ToolTipText, that is, by the name of the converted
        ' file. Single throws when no tab or more than one tab matches.
        Dim t As TabPage = f.TabControl1.TabPages.Cast(Of TabPage).Single(Function(p) p.ToolTipText.EndsWith(fileName))
        Return DirectCast(t.Controls(0), RichTextBox)
    End Function

    <Fact>
    Public Sub DocxOpenedAsRtfBecomesRichTextTab()
        Dim docx As String = MakeDocument("wordjob.docx", "Hello from a docx")
        WithForm1(Sub(f)
                      ' RadioButton2 picks the rich-text route. The docx then opens as a tab named
                      ' wordjob.rtf that holds its text, and no DocxToXPSForm is left open.
                      ResourceTests.Answer(Sub(d)
                                               DirectCast(d, XPSorRTFDialog).RadioButton2.Checked = True
                                               DirectCast(d, XPSorRTFDialog).OK_Button.PerformClick()
                                           End Sub)
                      f.OpenTheFileToTabPage(docx)
                      Assert.Contains("Hello from a docx", RichTextTab(f, "wordjob.rtf").Text)
                      Assert.Empty(Application.OpenForms.OfType(Of DocxToXPSForm))
                  End Sub)
    End Sub

    <Fact>
    Public Sub OdtOpenedAsXpsEndsInFailureMessage()
        Dim odt As String = MakeDocument("wordjob.odt", "Hello from an odt")
        WithForm1(Sub(f)
                      Dim tabs As Integer = f.TabControl1.TabCount
                      ' OK with the default choice takes the .xps route. For an odt this leaves
                      ' the DocxToXPSForm open with a failure message and adds no tab.
                      ResourceTests.Answer(Sub(d) DirectCast(d, XPSorRTFDialog).OK_Button.PerformClick())
                      f.OpenTheFileToTabPage(odt)
                      Dim progress As DocxToXPSForm = Application.OpenForms.OfType(Of DocxToXPSForm).Single
                      ' The progress form is closed before the asserts, so a failing assert does
                      ' not leave it open. Its Label1 text can still be read after closing.
                      progress.Close()
                      Assert.StartsWith("Sorry, wordjob.odt can not be converted to .xps format.", progress.Label1.Text)
                      Assert.Equal(tabs, f.TabControl1.TabCount)
                  End Sub)
    End Sub

    <Fact>
    Public Sub PdfToTextOpensTheTextInATab()
        Dim pdf As String = Path.Combine(Path.GetTempPath, "pdfjob.pdf")
        ' Any .txt from an earlier run is deleted, so the tab found by name must come from this
        ' conversion. The PDF is a minimal one-page file written by hand that shows the text the
        ' test expects.
        File.Delete(Path.ChangeExtension(pdf, ".txt"))
        File.WriteAllText(pdf, "%PDF-1.1" & vbLf & "1 0 obj<</Type/Catalog/Pages 2 0 R>>endobj 2 0 obj<</Type/Pages/Kids[3 0 R]/Count 1>>endobj" & vbLf &
                          "3 0 obj<</Type/Page/Parent 2 0 R/MediaBox[0 0 300 100]/Contents 4 0 R/Resources<</Font<</F1<</Type/Font/Subtype/Type1/BaseFont/Helvetica>>>>>>>>endobj" & vbLf &
                          "4 0 obj<</Length 44>>stream" & vbLf & "BT /F1 12 Tf 20 50 Td (Hello from a pdf) Tj ET" & vbLf & "endstream endobj trailer<</Root 1 0 R>>" & vbLf & "%%EOF")
        WithForm1(Sub(f)
                      ' The text is then looked for in a tab named like the PDF but with a .txt
                      ' extension.
                      f.convertpdftotext(pdf)
                      Assert.Contains("Hello from a pdf", RichTextTab(f, "pdfjob.txt").Text)
                  End Sub)
    End Sub

End Class
