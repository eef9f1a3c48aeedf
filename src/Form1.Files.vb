' Handles the main form's commands for opening, saving and editing files. Opening starts in
' OpenSupportedFormat and goes to OpenTheFileToTabPage, which picks a tab kind from the lowercased
' extension. It then either calls createTabpage directly, converts word-processor files through
' openDocxToWps, or prints PDFs to an XPS printer in ConvertPrintPdfToXPS. Saving writes the
' selected tab's RichTextBox to the path in TextBox1sPath, or to a path chosen in SaveRtfTxtFile,
' which also records it with addintoRecentList. The edit and format handlers look up the selected
' page in TabControl1, act only when its Tag is "rtf", and take its first child control as the
' RichTextBox.
Imports System
Imports System.IO
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Speech
Imports System.Diagnostics
Imports System.Threading
Imports System.Threading.Thread
Imports System.ComponentModel


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Widens the left panel to 420 pixels and enables the tab control and splitter. The tab strip
    ''' is moved to the top and shown only when the OS version string starts with "5". Any exception
    ''' is swallowed, so a failure partway through leaves the layout only partly changed.
    ''' </summary>
    Private Sub ExpandTabCtrl2()
        Try

            Me.Panel2Left.Width = 420
            Me.TabControl2.Enabled = True
            Me.Splitter3.Enabled = True
            If My.Computer.Info.OSVersion.StartsWith("5") Then
                Me.TabControl2.Alignment = TabAlignment.Top
                Me.TabControl2.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton20_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ExpandTabCtrl2()
    End Sub

    Private Sub ToolStripButton21_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        contractCtrl2()
    End Sub

    ''' <summary>
    ''' Collapses the left panel to a 25-pixel strip and disables the splitter, so the panel can't
    ''' be dragged wider until ExpandTabCtrl2 runs again.
    ''' </summary>
    Sub contractCtrl2()
        'left control to explorer
        Me.Panel2Left.Width = 25
        Me.Splitter3.Enabled = False
        ' This mirrors ExpandTabCtrl2, hiding TabControl2 under the same OS version test.
        If My.Computer.Info.OSVersion.StartsWith("5") Then
            Me.TabControl2.Alignment = TabAlignment.Top
            Me.TabControl2.Visible = False
        End If
    End Sub

    Sub ResizeThePanel1Top()
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Flips the check mark on each click, and does nothing else here.
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        Try
            If Me.ToolStripMenuItem16.Checked Then
                Me.ToolStripMenuItem16.Checked = False
            Else
                Me.ToolStripMenuItem16.Checked = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ReadingSentenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception

        End Try
    End Sub

    Private Sub LockReadingSentenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            showhideSentence()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The font and colour picked in FontDialog2 apply to the whole of RichTextBox1Sentence, not
    ''' just a selection. Cancelling leaves both unchanged.
    ''' </summary>
    Private Sub FontStyleToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontStyleToolStripMenuItem1.Click
        Try
            If FontDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
                RichTextBox1Sentence.Font = FontDialog2.Font
                RichTextBox1Sentence.ForeColor = FontDialog2.Color
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub FontSizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Sub showhideSentence()
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The checked state set here is read by OpenTheFileToTabPage and openDocxToWps. There it
    ''' decides whether an XPS file opens in a web page tab or a WPF page tab.
    ''' </summary>
    Private Sub UseWebBrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseWebBrowserToolStripMenuItem.Click
        Try
            If UseWebBrowserToolStripMenuItem.Checked Then
                UseWebBrowserToolStripMenuItem.Checked = False
            Else
                UseWebBrowserToolStripMenuItem.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggles the check on ToolStripMenuItem1Typingandspeak, an item named differently from this
    ''' handler, instead of using the sender.
    ''' </summary>
    Private Sub SpeechWhileTypingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If ToolStripMenuItem1Typingandspeak.Checked Then
                ToolStripMenuItem1Typingandspeak.Checked = False
            Else
                ToolStripMenuItem1Typingandspeak.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ReadLetterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggles the check on ByLetterToolStripMenuItemByletter in the same way, flipping its current
    ''' state on each call.
    ''' </summary>
    Private Sub EnglishAlphabetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If ByLetterToolStripMenuItemByletter.Checked Then
                ByLetterToolStripMenuItemByletter.Checked = False
            Else
                ByLetterToolStripMenuItemByletter.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds a multi-line instruction text with vbCrLf breaks and shows it through ShowMessage.
    ''' The file name in the text comes from the last selection in OpenFileDialog1.
    ''' </summary>
    Sub FileNotSupport(ByVal s As String)
        Try
            Dim smessage As String = "Please use microsoft word to convert this document" & vbCrLf
            smessage = smessage & "1." & vbTab & Path.GetFileName(OpenFileDialog1.FileName) & vbCrLf & vbCrLf
            smessage &= "Open the file above with microsoft word then click file and select Save As" & vbCrLf & vbCrLf
            smessage &= "save as type = rich text format" & vbCrLf & vbCrLf
            smessage &= "You have finish the format convertion, now you can open the file in this applioucation" & vbCrLf & vbCrLf
            smessage &= "Thank You"
            ShowMessage(smessage, "docx and doc not supported")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records a path in two places: a recent.log file next to the executable and the in-memory
    ''' RecentFileDocumentArray. An address starting with "http", in any case, skips the log but can
    ''' still enter the list.
    ''' </summary>
    Sub addintoRecentList(ByVal s As String)
        Try
            If Not s.ToLower.StartsWith("http") Then

                Dim tsw As StreamWriter
                Dim filepath As String = Application.StartupPath & "\recent.log"
                ' On first use the log is created holding one line with a single space, and then
                ' the path is appended. So the first line of the file is never a path.
                If Not File.Exists(filepath) Then
                    tsw = File.CreateText(filepath)
                    tsw.WriteLine(" ")
                    tsw.Flush()
                    tsw.Close()
                End If
                ' Every call appends another line, so the log can hold the same path many times.
                ' Only the in-memory list is kept free of repeats.
                tsw = File.AppendText(filepath)
                tsw.WriteLine(s.Trim)

                tsw.Flush()
                tsw.Close()
            End If
            ' The path is trimmed before it is compared, so "C:\a.txt " matches an existing
            ' "C:\a.txt" and is not added again.
            If RecentFileDocumentArray.IndexOf(s.Trim) > -1 Then

            Else
                RecentFileDocumentArray.Add(s.Trim)
            End If
        Catch ex As Exception
            ' The log write happens before the list update. So if the log can't be written, the
            ' list isn't updated either, and the error text is shown instead.
            ShowMessage(ex.Message, "Add Recent List")
        End Try

    End Sub

    ''' <summary>
    ''' The exts argument is replaced by the format chosen in XPSorRTFDialog before it is used, so
    ''' the value passed in never decides the output. Cancelling the dialog returns before any
    ''' folder or file is created.
    ''' </summary>
    Sub openDocxToWps(ByVal spath As String, Optional ByVal exts As String = ".xps")
        Try
            ' The extension is lowercased here, as in OpenTheFileToTabPage.
            Dim sExtnt As String = Path.GetExtension(spath).ToLower
            If sExtnt = ".docxx" Then
                createTabpage(TabPageCtrlRichWebPaf.wpfflowdocxpage, spath, False)
                Exit Sub
            End If

            Dim smessage As String = "Convert Word document to RTF or XPS readonly format. Do you want to continue?" & vbCrLf & vbCrLf
            smessage &= "File name : " & Path.GetFileNameWithoutExtension(spath) & vbCrLf
            smessage &= "Save a copy in " & MyDocumentPathEbook

            Dim dicon As New XPSorRTFDialog
            dicon.SetDocType = spath
            dicon.SetMessage = smessage

            If dicon.ShowDialog = Windows.Forms.DialogResult.OK Then
                exts = dicon.GetTheConvertFormat
            Else
                Exit Sub
            End If

            ' The target folders are created as needed, because the converter writes into
            ' MyDocumentPathEbook.
            If Not Directory.Exists(MyDocumentPath) Then
                Directory.CreateDirectory(MyDocumentPath)
            End If
            If Not Directory.Exists(MyDocumentPathEbook) Then
                Directory.CreateDirectory(MyDocumentPathEbook)
            End If

            ' The output takes the source's base name plus the chosen extension in the ebook
            ' folder. For example, "C:\x\Report.doc" converted to ".rtf" is written as
            ' MyDocumentPathEbook & "\Report.rtf".
            Select Case exts
                Case ".xps"

                    Dim docconvertform As New DocxToXPSForm
                    docconvertform.Show()
                    Dim xpsdocpath As String = MyDocumentPathEbook & "\" & Path.GetFileNameWithoutExtension(spath) & exts
                    If docconvertform.ExportXPS(spath, xpsdocpath, exts) Then

                        ' After a successful export the form's thread sleeps for a fixed three
                        ' seconds before the converted file is opened. The window doesn't respond
                        ' during that time.
                        Threading.Thread.Sleep(3000)
                        If Me.UseWebBrowserToolStripMenuItem.Checked Then
                            createTabpage(TabPageCtrlRichWebPaf.webpage, xpsdocpath, False)
                        Else
                            createTabpage(TabPageCtrlRichWebPaf.wpfpage, xpsdocpath, False)
                        End If
                    End If

                Case ".rtf"

                    Dim docconvertform As New DocxToXPSForm
                    docconvertform.Show()
                    Dim xpsdocpath2 As String = MyDocumentPathEbook & "\" & Path.GetFileNameWithoutExtension(spath) & exts
                    If docconvertform.ExportXPS(spath, xpsdocpath2, exts) Then

                        Threading.Thread.Sleep(3000)
                        createTabpage(TabPageCtrlRichWebPaf.richtext, xpsdocpath2, False)
                    End If


                ' Choosing ".docx" opens the original file directly in a flow-document page, with
                ' no conversion and nothing written to the ebook folder.
                Case ".docx"
                    createTabpage(TabPageCtrlRichWebPaf.wpfflowdocxpage, spath, False)

            End Select


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Routes a path to a tab kind by its extension. The .docx, .doc, .odt, .wpd and .wps files all
    ''' go to openDocxToWps. The .rtf, .txt and .log files open as rich text, and .htm and .html
    ''' files open as web pages. Only .epub passes epubcache through; every other branch creates its
    ''' tab with False. An unlisted extension opens nothing unless the path is an http address.
    ''' </summary>
    Sub OpenTheFileToTabPage(ByVal s As String, Optional ByVal epubcache As Boolean = False)
        Try

        Catch ex As Exception

        End Try
        Try
            ' The extension is compared in lower case, so "A.PDF" opens as ".pdf".
            Dim sExtnt As String = Path.GetExtension(s).ToLower

            If sExtnt = ".epub" Then
                createTabpage(TabPageCtrlRichWebPaf.epubpage, s, epubcache)

            ElseIf sExtnt = ".docx" Then
                openDocxToWps(s, ".xps")
            ElseIf sExtnt = ".doc" Then
                openDocxToWps(s, ".xps")

            ElseIf sExtnt = ".odt" Then
                openDocxToWps(s, ".xps")
            ElseIf sExtnt = ".wpd" Then
                openDocxToWps(s, ".xps")
            ElseIf sExtnt = ".wps" Then
                openDocxToWps(s, ".xps")

            ElseIf sExtnt = ".rtf" Then
                createTabpage(TabPageCtrlRichWebPaf.richtext, s, False)
            ElseIf sExtnt = ".txt" Then
                createTabpage(TabPageCtrlRichWebPaf.richtext, s, False)
            ElseIf sExtnt = ".htm" Then
                createTabpage(TabPageCtrlRichWebPaf.webpage, s, False)
            ElseIf sExtnt = ".html" Then
                createTabpage(TabPageCtrlRichWebPaf.webpage, s, False)
            ElseIf sExtnt = ".log" Then
                createTabpage(TabPageCtrlRichWebPaf.richtext, s, False)

            ElseIf sExtnt = ".xps" Then
                If Me.UseWebBrowserToolStripMenuItem.Checked Then
                    createTabpage(TabPageCtrlRichWebPaf.webpage, s, False)
                Else
                    createTabpage(TabPageCtrlRichWebPaf.wpfpage, s, False)
                End If
            ElseIf sExtnt = ".pdf" Then
                Dim spromptmessages, AdobeExe As String
                spromptmessages = "This will convert Pdf document to Microsoft XPS document, then open the xps document with TxtReadXpress."
                spromptmessages &= " Please set the Paper size to A4 in Microsoft XPS Document Writer (Printer)" & vbCrLf & vbCrLf
                spromptmessages &= "After saved the xps document, close the Adobe Reader and open the xps document using TxtReaderXpress." & vbCrLf & vbCrLf
                spromptmessages &= "Please read the Introduction for more detail, if you have problem."
                ' The Information style shows an OK button only, so closing the box normally
                ' returns OK and the conversion goes ahead.
                Dim pmessage As DialogResult = MsgBox(spromptmessages, MsgBoxStyle.Information, "")
                If pmessage = Windows.Forms.DialogResult.OK Then
                    ' The reader's folder is read through RegeditClass1. Conversion starts only if
                    ' the reader's executable exists in that folder; otherwise a message is shown
                    ' and nothing else happens.
                    Dim adobepath As String = RegeditClass1.GetAdobePDFPath
                    AdobeExe = adobepath & "\AcroRd32.exe"
                    If IO.File.Exists(AdobeExe) Then
                        ConvertPrintPdfToXPS(adobepath, AdobeExe, s)
                    Else
                        MsgBox("Sorry, Adobe Reader 9.0 or higher not installed in your computer", MsgBoxStyle.Information)
                    End If

                End If
            End If
            ' This is checked separately from the extension chain, so any address starting with
            ' "http" opens in a web tab, unless the .htm or .html branch has opened it already.
            If s.ToLower.StartsWith("http") AndAlso sExtnt <> ".htm" AndAlso sExtnt <> ".html" Then
                createTabpage(TabPageCtrlRichWebPaf.webpage, s, False)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prints a PDF to the XPS document writer by launching the external reader from the command
    ''' line, then asks the reader to close. The first block checks that a printer with exactly that
    ''' name is installed.
    ''' </summary>
    Sub ConvertPrintPdfToXPS(ByVal AdobeReader As String, ByVal adobeExe As String, ByVal spath As String)
        Try
            Dim xpswriter As String = ""
            If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count > 0 Then
                ' The loop keeps the last matching name. With no printers installed, xpswriter
                ' stays empty and the check below ends the method.
                For Each prn As Object In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                    If prn = "Microsoft XPS Document Writer" Then
                        xpswriter = prn
                    End If


                Next
            End If
            If xpswriter <> "Microsoft XPS Document Writer" Then
                MsgBox("Sorry, Can not found Microsoft XPS Document Writer", MsgBoxStyle.Information, "Printer")
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        ' This block runs when the printer check found the writer, and also when that check
        ' threw, because its Catch is empty.
        Try
            Dim curfile As String = AdobeReader & "\"
            Dim pinfo As ProcessStartInfo = New ProcessStartInfo
            pinfo.WorkingDirectory = curfile
            ' The executable path is wrapped in quotes so folders containing spaces still work.
            ' The /t argument passes the file, then the printer name, the driver name and the
            ' port, so the reader prints without showing a dialog.
            pinfo.FileName = """" & AdobeReader & "\AcroRd32.exe"""
            pinfo.Arguments = "/n /t """ & spath & """ ""Microsoft XPS Document Writer"" ""Microsoft XPS Document Writer"" ""XPSPort:"""


            Dim p As Process = Process.Start(pinfo)
            ' Waits at most 20 seconds (20000 ms) for the launched process. Afterwards, every
            ' running process named "AcroRd32" is asked to close its main window, including reader
            ' windows the user opened separately.
            p.WaitForExit(20000)
            Dim prolist() As Process = System.Diagnostics.Process.GetProcessesByName("AcroRd32")
            If prolist.Count > 0 Then
                For i As Integer = 0 To prolist.Count - 1
                    prolist(i).CloseMainWindow()
                Next
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Nothing happens unless the dialog is confirmed. The chosen name also stays in
    ''' OpenFileDialog1, where FileNotSupport later reads it.
    ''' </summary>
    Sub OpenSupportedFormat()
        Try

            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim spath As String = OpenFileDialog1.FileName
                OpenTheFileToTabPage(spath, False)

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OpenDocToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenDocToolStripMenuItem6.Click
        OpenSupportedFormat()
    End Sub

    ''' <summary>
    ''' GetTextFromTabPageNow(False) runs first. The audio dialog is then handed whatever Readtext
    ''' holds at that point.
    ''' </summary>
    Private Sub SaveTextToAudioToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveTextToAudioToolStripMenuItem7.Click
        Try
            GetTextFromTabPageNow(False)
            Dim dd As New TextToAudioFilesDialog
            dd.SetThetext = Readtext
            dd.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When TextBox1sPath holds a path, the current rich-text tab is saved to it without asking.
    ''' When the box is empty, SaveRtfTxtFile asks for a location instead.
    ''' </summary>
    Private Sub ToolStripButton2RtfSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2RtfSave.Click
        Try
            Dim spath As String = Me.TextBox1sPath.Text
            If spath.Length > 0 Then
                ' This assumes TabControl1.Controls is in tab order. With no tab selected,
                ' SelectedIndex is -1, the lookup throws, and the catch shows its message.
                Dim tprich As TabPage = Me.TabControl1.Controls(Me.TabControl1.SelectedIndex)
                ' Only tabs tagged "rtf" are written. Any other Tag falls through the Select, so
                ' saving does nothing for those tabs.
                Select Case tprich.Tag
                    Case "rtf"
                        Dim rtf1 As RichTextBox = tprich.Controls(0)
                        ' The format follows the path's ending in any case. A path ending in
                        ' anything but .txt or .rtf is not written.
                        If spath.ToLower.EndsWith(".txt") Then
                            ' Plain text is written in the system encoding as the box holds it
                            ' (Mono's PlainText save writes ASCII and breaks lines where they wrap).
                            File.WriteAllText(spath, rtf1.Text, System.Text.Encoding.Default)
                        End If
                        If spath.ToLower.EndsWith(".rtf") Then
                            rtf1.SaveFile(spath, RichTextBoxStreamType.RichText)
                        End If

                End Select

            Else
                SaveRtfTxtFile()
            End If

        Catch ex As Exception
            ' A file that can't be written, such as a read-only or locked one, is reported.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save")
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a target file, starting in the user's Documents folder, and writes the selected
    ''' rich-text tab as plain text or RTF. After any confirmed dialog, the tab's title and tooltip,
    ''' TextBox1sPath and the recent list take the new name, whatever the tab's Tag.
    ''' </summary>
    Sub SaveRtfTxtFile()
        Try
            Dim sfile As New SaveFileDialog
            With sfile
                .Filter = "RichText File|*.rtf|Text File|*.txt"
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            End With
            If sfile.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim tprich As TabPage = Me.TabControl1.Controls(Me.TabControl1.SelectedIndex)
                Select Case tprich.Tag
                    Case "rtf"
                        Dim rtf1 As RichTextBox = tprich.Controls(0)
                        ' The suffix is tested without the dot and in any case. The dialog filter
                        ' normally supplies .rtf or .txt.
                        If sfile.FileName.ToLower.EndsWith("txt") Then

                            File.WriteAllText(sfile.FileName, rtf1.Text, System.Text.Encoding.Default)
                        End If

                        If sfile.FileName.ToLower.EndsWith("rtf") Then

                            rtf1.SaveFile(sfile.FileName, RichTextBoxStreamType.RichText)
                        End If

                End Select
                ' Once TextBox1sPath holds this name, later clicks on ToolStripButton2RtfSave
                ' write straight to this file.
                tprich.ToolTipText = sfile.FileName
                tprich.Text = sfile.FileName
                Me.TextBox1sPath.Text = sfile.FileName
                addintoRecentList(sfile.FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save")
        End Try
    End Sub

    Private Sub SavaAsAudioFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Acts only on an "rtf" tab and treats its first child control as the RichTextBox. Any
    ''' failure, such as no tab being selected, is ignored by the empty catch. The undo, cut, paste
    ''' and copy handlers below follow the same pattern.
    ''' </summary>
    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        Try
            Dim tprich As TabPage = Me.TabControl1.Controls(Me.TabControl1.SelectedIndex)
            Select Case tprich.Tag
                Case "rtf"
                    Dim rtf1 As RichTextBox = tprich.Controls(0)
                    rtf1.Redo()

            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        Try
            Dim tprich As TabPage = Me.TabControl1.Controls(Me.TabControl1.SelectedIndex)
            Select Case tprich.Tag
                Case "rtf"
                    Dim rtf1 As RichTextBox = tprich.Controls(0)
                    rtf1.Undo()
                Case Else

            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Try
            Dim tprich As TabPage = Me.TabControl1.Controls(Me.TabControl1.SelectedIndex)
            Select Case tprich.Tag
                Case "rtf"
                    Dim rtf1 As RichTextBox = tprich.Controls(0)
                    rtf1.Cut()

                Case Else
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        Try
            Dim tprich As TabPage = Me.TabControl1.Controls(Me.TabControl1.SelectedIndex)
            Select Case tprich.Tag
                Case "rtf"
                    Dim rtf1 As RichTextBox = tprich.Controls(0)
                    rtf1.Paste()

            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        Try
            Dim tprich As TabPage = Me.TabControl1.Controls(Me.TabControl1.SelectedIndex)
            Select Case tprich.Tag
                Case "rtf"
                    Dim rtf1 As RichTextBox = tprich.Controls(0)
                    rtf1.Copy()

            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggles bold by building a new font from the selection's name and size. SelectionFont is
    ''' Nothing when the selection mixes fonts, so reading Bold throws and the click is ignored.
    ''' </summary>
    Private Sub BoldToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoldToolStripMenuItem.Click
        Try
            Dim tprich As TabPage = Me.TabControl1.Controls(Me.TabControl1.SelectedIndex)
            Select Case tprich.Tag
                Case "rtf"
                    Dim rtf1 As RichTextBox = tprich.Controls(0)
                    If rtf1.SelectionFont.Bold Then
                        rtf1.SelectionFont = New Font(rtf1.SelectionFont.Name, rtf1.SelectionFont.Size, FontStyle.Regular)
                    Else
                        rtf1.SelectionFont = New Font(rtf1.SelectionFont.Name, rtf1.SelectionFont.Size, FontStyle.Bold)
                    End If


                Case Else
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggles underline on the selection by the same steps as bold, keeping the selection's font
    ''' name and size.
    ''' </summary>
    Private Sub UnderlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnderlineToolStripMenuItem.Click
        Try
            Dim tprich As TabPage = Me.TabControl1.Controls(Me.TabControl1.SelectedIndex)
            Select Case tprich.Tag
                Case "rtf"
                    Dim rtf1 As RichTextBox = tprich.Controls(0)
                    If rtf1.SelectionFont.Underline Then
                        rtf1.SelectionFont = New Font(rtf1.SelectionFont.Name, rtf1.SelectionFont.Size, FontStyle.Regular)
                    Else
                        rtf1.SelectionFont = New Font(rtf1.SelectionFont.Name, rtf1.SelectionFont.Size, FontStyle.Underline)
                    End If


                Case Else
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Toggles italic on the selection by the same steps, keeping the selection's font name and
    ''' size.
    ''' </summary>
    Private Sub ItalicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalicToolStripMenuItem.Click
        Try
            Dim tprich As TabPage = Me.TabControl1.Controls(Me.TabControl1.SelectedIndex)
            Select Case tprich.Tag
                Case "rtf"
                    Dim rtf1 As RichTextBox = tprich.Controls(0)
                    If rtf1.SelectionFont.Italic Then
                        rtf1.SelectionFont = New Font(rtf1.SelectionFont.Name, rtf1.SelectionFont.Size, FontStyle.Regular)
                    Else
                        rtf1.SelectionFont = New Font(rtf1.SelectionFont.Name, rtf1.SelectionFont.Size, FontStyle.Italic)
                    End If


                Case Else
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The dialog is first loaded with the selection's current font and colour, so it opens showing
    ''' the present look. On OK, both values are applied only to the selected text.
    ''' </summary>
    Private Sub FontStyleFormatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontStyleFormatToolStripMenuItem.Click
        Try
            Dim tprich As TabPage = Me.TabControl1.Controls(Me.TabControl1.SelectedIndex)
            Select Case tprich.Tag
                Case "rtf"
                    Dim rtf1 As RichTextBox = tprich.Controls(0)
                    Me.FontDialog1.Font = rtf1.SelectionFont
                    Me.FontDialog1.Color = rtf1.SelectionColor
                    If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        rtf1.SelectionFont = Me.FontDialog1.Font
                        rtf1.SelectionColor = Me.FontDialog1.Color
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub


#Region "Components"

#End Region
End Class
