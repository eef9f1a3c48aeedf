' Handles the browser toolbar and menu commands, the web browser's events, the commands that open
' documents into tabs, and the switching of toolstrips for each kind of tab. Most handlers read
' the selected tab page through TabControl1.Controls(SelectedIndex), act only when its Tag is
' "web", and treat its first child control as the WebBrowser. The browser event handlers carry no
' Handles clause, so each runs only for a browser it has been attached to with AddHandler.
' DocumentCompleted hooks mouse-up and link clicks on each loaded page, and IE_BodyMouseUp reads
' the selection aloud through the clipboard and spDotNet. The open commands pass a chosen file to
' OpenTheFileToTabPage, and a PDF is first turned into a temporary text file by an external
' converter.
Imports Microsoft.Win32
Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Speech
Imports System.Speech.Synthesis
Imports System.Drawing.Text
Imports System.Drawing.Printing
Imports System.Threading.Thread

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Ctrl the Back and Foward and Refresh button, set web broswer"
    ''' <summary>
    ''' Moves the browser on the selected web tab forward one page; on any other kind of tab the
    ''' Select Case matches nothing and the click does nothing.
    ''' </summary>
    Private Sub ToolStripButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton22.Click
        Try
            Dim tpage As TabPage
            ' With no tab selected, SelectedIndex is -1 and the collection indexer throws, so the
            ' empty Catch turns the click into a no-op.
            tpage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case tpage.Tag
                Case "web"
                    Dim browser As WebBrowser
                    ' The page's first child control is assumed to be the WebBrowser; if it is
                    ' another control, the implicit conversion throws and the exception is
                    ' swallowed.
                    browser = tpage.Controls(0)
                    browser.GoForward()
            End Select
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Reloads the current page of the selected web tab, using the same tab and Tag test as the
    ''' Forward button.
    ''' </summary>
    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        Try
            Dim tpage As TabPage
            tpage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case tpage.Tag
                Case "web"
                    Dim browser As WebBrowser
                    browser = tpage.Controls(0)
                    browser.Refresh()
            End Select
        Catch ex As Exception
        End Try

    End Sub
#Region "Print Web setup, preview, print"
    ''' <summary>
    ''' Opens the browser's own page setup dialog for the selected web tab; print settings are kept
    ''' by the browser, not by this form.
    ''' </summary>
    Private Sub PageSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageSetupToolStripMenuItem.Click
        Try
            Dim tpage As TabPage
            tpage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case tpage.Tag
                Case "web"
                    Dim browser As WebBrowser
                    browser = tpage.Controls(0)
                    browser.ShowPageSetupDialog()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the browser's print dialog; with no Handles clause, it runs only if it has been
    ''' attached to a menu item with AddHandler.
    ''' </summary>
    Private Sub PrintDialogToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim tpage As TabPage
            tpage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case tpage.Tag
                Case "web"
                    Dim browser As WebBrowser
                    browser = tpage.Controls(0)
                    browser.ShowPrintDialog()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PrintPreviewToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem1.Click
        Try
            Dim tpage As TabPage
            tpage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case tpage.Tag
                Case "web"
                    Dim browser As WebBrowser
                    browser = tpage.Controls(0)
                    browser.ShowPrintPreviewDialog()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Prints the selected web page directly, without showing any dialog.
    ''' </summary>
    Private Sub PrintToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem1.Click
        Try
            Dim tpage As TabPage
            tpage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case tpage.Tag
                Case "web"
                    Dim browser As WebBrowser
                    browser = tpage.Controls(0)
                    browser.Print()
            End Select
        Catch ex As Exception

        End Try

    End Sub
#End Region


    ''' <summary>
    ''' Adds a favourite only while a web tab is selected; other tabs ignore the button.
    ''' </summary>
    Private Sub ToolStripButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton23.Click
        Try
            Dim tpage As TabPage
            tpage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case tpage.Tag
                Case "web"
                    CreateIEFav()

            End Select
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton24.Click
        Try
            Dim tpage As TabPage
            tpage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case tpage.Tag
                Case "web"
                    ' Shell starts rundll32 to open the Internet Options control panel and returns
                    ' at once, without waiting for the window to close.
                    Shell("rundll32.exe shell32.dll,Control_RunDLL inetcpl.cpl", AppWinStyle.NormalFocus)
            End Select
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Web Labe Text and Document Load Events Handles "
    ''' <summary>
    ''' Mirrors the sending browser's status text into the status label; the sender must be a
    ''' WebBrowser or the conversion fails silently.
    ''' </summary>
    Public Sub StatusTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim browser As WebBrowser
            browser = sender
            With ToolStripLabel7StatueText
                .Text = browser.StatusText
            End With
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Navigation has finished, so the progress bar shown by Navigating is hidden and the status
    ''' label gets the browser's final status text.
    ''' </summary>
    Public Sub Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs)
        Try
            ToolStripProgressBar1.Visible = False
            Dim browser As WebBrowser
            browser = sender
            With ToolStripLabel7StatueText
                .Text = browser.StatusText
            End With
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Shows the progress bar, warns when the browser is offline, and copies the target URL into
    ''' both the status label and the path box before the page loads.
    ''' </summary>
    Public Sub Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs)
        Try
            ToolStripProgressBar1.Visible = True
            Dim browser As WebBrowser
            browser = sender
            If browser.IsOffline Then
                ' The message box appears on every navigation for as long as the browser stays
                ' offline.
                MsgBox("You currently working offline. To connect, please click Work Offline on Internet Explorer file menu.", vbInformation, "")
            End If
            With ToolStripLabel7StatueText
                .Text = e.Url.ToString
            End With
            TextBox1sPath.Text = e.Url.ToString
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Shows loading progress; for example, with MaximumProgress 100 and CurrentProgress 40, Value
    ''' becomes 40.
    ''' </summary>
    Public Sub ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs)
        Try
            With ToolStripProgressBar1
                .Visible = True
                ' Maximum is set before Value, and Value is kept within 0 and Maximum, because
                ' ProgressBar rejects a value outside them; loading ends with a progress of -1.
                .Maximum = e.MaximumProgress
                .Value = Math.Max(0, Math.Min(e.CurrentProgress, e.MaximumProgress))
            End With
            ' When progress reaches its maximum (for example 100 of 100), the bar is hidden
            ' without waiting for Navigated.
            If e.CurrentProgress = e.MaximumProgress Then
                ToolStripProgressBar1.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Blocks pop-up windows while the pop-up button is checked by cancelling the new window; an
    ''' Indeterminate state leaves e.Cancel at its incoming value.
    ''' </summary>
    Public Sub NewWindow(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try
            Select Case ToolStripButton6iepopup.CheckState
                Case CheckState.Checked
                    e.Cancel = True
                Case CheckState.Unchecked
                    e.Cancel = False
            End Select
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Updates the tab for the loaded page, putting its URL in the path box and tooltip and its
    ''' title in the tab text, then attaches the mouse-up and link-click handlers to the new
    ''' document.
    ''' </summary>
    Private Sub DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        Try
            TextBox1sPath.Text = e.Url.ToString()
            Dim browser As WebBrowser
            browser = sender
            Dim tp As TabPage
            ' The browser must sit directly on a TabPage, because its parent is converted to
            ' TabPage here.
            tp = browser.Parent
            tp.ToolTipText = e.Url.ToString
            tp.Text = browser.DocumentTitle
            ' A URL that ends in .xps, compared without regard to case, gets image 12 from the tab
            ' control's image list.
            If e.Url.ToString.ToLower.EndsWith(".xps") Then
                tp.ImageIndex = 12
            End If
            ' The mouse-up and link hooks go on the browser whose document has completed.
            Dim link As HtmlElement
            ' Body is Nothing for a document without an HTML body; the next call then throws, the
            ' Catch swallows it, and no link handlers are attached.
            Dim body As HtmlElement = browser.Document.Body

            body.AttachEventHandler("onmouseup", AddressOf IE_BodyMouseUp)

            Dim links As HtmlElementCollection = browser.Document.Links
            For Each link In links
                ' Every link in the newly loaded document gets its own onclick handler, because
                ' handlers attached to the previous document do not carry over to a new one.
                link.AttachEventHandler("onclick", AddressOf LinkClicked)
            Next
        Catch ex As Exception

        End Try

    End Sub

    Public Sub IE_BodyMouseRight(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        MsgBox("")
    End Sub


    ''' <summary>
    ''' Toggles pop-up blocking between Checked and Unchecked, and NewWindow reads this state; an
    ''' Indeterminate state is left as it is.
    ''' </summary>
    Private Sub ToolStripButton6iepopup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6iepopup.Click
        Try
            Select Case ToolStripButton6iepopup.CheckState
                Case CheckState.Indeterminate


                Case CheckState.Unchecked
                    ToolStripButton6iepopup.CheckState = CheckState.Checked
                    ToolStripButton6iepopup.ToolTipText = "Enable, Block Pop-up window"
                Case CheckState.Checked
                    ToolStripButton6iepopup.CheckState = CheckState.Unchecked
                    ToolStripButton6iepopup.ToolTipText = "Disable, Block Pop-up window"
            End Select
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Toggles automatic reading of selected web text between Checked and Unchecked, and
    ''' IE_BodyMouseUp reads this state before it speaks.
    ''' </summary>
    Private Sub ToolStripButton6AutoSpeechHtml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6AutoSpeechHtml.Click
        Try
            Select Case ToolStripButton6AutoSpeechHtml.CheckState
                Case CheckState.Indeterminate


                Case CheckState.Unchecked
                    ToolStripButton6AutoSpeechHtml.CheckState = CheckState.Checked
                    ToolStripButton6AutoSpeechHtml.ToolTipText = "Enable, Auto Read"
                Case CheckState.Checked
                    ToolStripButton6AutoSpeechHtml.CheckState = CheckState.Unchecked
                    ToolStripButton6AutoSpeechHtml.ToolTipText = "Disable, Auto Read"
            End Select
        Catch ex As Exception

        End Try


    End Sub
    Private Sub ToolStripButton6xpsautoread_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads the selected text of the current web page aloud when the mouse button is released, as
    ''' long as ToolStrip1 is enabled and auto-read is checked.
    ''' </summary>
    Public Sub IE_BodyMouseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If ToolStrip1.Enabled = False Then Exit Sub
            If ToolStripButton6AutoSpeechHtml.CheckState = CheckState.Unchecked Then Exit Sub
            ' The clipboard is set to a single space first, so that if the copy brings nothing,
            ' the trimmed text is empty and the handler exits instead of speaking old clipboard
            ' text.
            My.Computer.Clipboard.SetText(" ")
            Dim tpage As TabPage
            ' The browser comes from the selected tab rather than from the sender, so the selected
            ' tab must be the web tab whose page raised the event.
            tpage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim browser As WebBrowser
            browser = tpage.Controls(0)
            Dim doc As HtmlDocument = browser.Document
            Dim hcmd As Object = Nothing
            ' The Copy command puts the page's current selection on the clipboard, and the next
            ' line reads it back as text.
            doc.ExecCommand("Copy", False, hcmd)
            Dim iehtmlText As String = GetTextDataFromClipboard()
            ' Line breaks become spaces so the selection is spoken as one run; for example,
            ' "Hello" and "world" on two lines become "Hello world".
            iehtmlText = iehtmlText.Replace(vbCrLf, " ")
            iehtmlText = iehtmlText.Trim
            If iehtmlText.Length < 1 Then
                Exit Sub
            Else

            End If
            RichTextBox1Sentence.Text = iehtmlText
            ' Speech still in progress is cancelled first, so a new selection replaces the old
            ' reading instead of being queued behind it.
            If spDotNet.State = System.Speech.Synthesis.SynthesizerState.Speaking Then
                spDotNet.SpeakAsyncCancelAll()
            End If
            ' The voice is chosen by position, so entry N of spDotNetTTs must match item N of the
            ' voice combo box.
            spDotNet.SelectVoice(spDotNetTTs(ToolStripSpWhileTypeComboBox2.SelectedIndex).ToString)
            ' The string "100" is converted to the Integer 100, the top of the synthesizer's
            ' volume range.
            spDotNet.Volume = "100"
            ' The rate is converted from the label's text, and the synthesizer accepts only -10 to
            ' 10; a value outside that range throws, and the Catch then rebuilds spDotNet.
            spDotNet.Rate = speedToolStripLabel9.Text
            ' SpeakAsync returns at once, so the mouse-up handler does not block while the text is
            ' being spoken.
            spDotNet.SpeakAsync(iehtmlText)
            doc = Nothing

        Catch ex As Exception
            ' Any failure in this handler replaces spDotNet with a new synthesizer, after the old
            ' one is disposed. Voice, volume and rate are set again on every call, so nothing else
            ' needs to be restored.
            Try
                If spDotNet IsNot Nothing Then spDotNet.Dispose()
                spDotNet = New System.Speech.Synthesis.SpeechSynthesizer
            Catch ex10 As Exception
            End Try
        End Try

    End Sub
    ''' <summary>
    ''' Copies the current selection of the sending HtmlDocument to the clipboard and does nothing
    ''' more with it.
    ''' </summary>
    Public Sub IE_DocMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        Try
            Dim doc As HtmlDocument = sender
            Dim hcmd As Object = Nothing
            doc.ExecCommand("Copy", False, hcmd)

            doc = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Treats the sender as a TabPage, has GetHtmlTextFromAxWebbrower work on it, and then shows
    ''' whatever text is on the clipboard; unlike the other handlers here, it also shows any error
    ''' message.
    ''' </summary>
    Public Sub IE_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            Dim tpage As TabPage
            tpage = sender

            GetHtmlTextFromAxWebbrower(tpage)
            Dim clipboardText As String = My.Computer.Clipboard.GetText()
            MsgBox(clipboardText)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' When the sending browser loses focus, its selection is copied and the clipboard text becomes
    ''' the form's caption.
    ''' </summary>
    Public Sub IE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim doc As HtmlDocument = CType(sender, WebBrowser).Document
            Dim hcmd As Object = Nothing
            doc.ExecCommand("Copy", False, hcmd)
            Dim clipboardText As String = My.Computer.Clipboard.GetText()
            Me.Text = clipboardText
        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region "DocumentFile"

#Region "Web And RichText file"
    ''' <summary>
    ''' Opens a new empty web page tab; the empty string and False are passed to createTabpage
    ''' unchanged.
    ''' </summary>
    Private Sub WebPageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebPageToolStripMenuItem.Click
        createTabpage(TabPageCtrlRichWebPaf.webpage, "", False)

    End Sub
    Private Sub RichTextDocumentToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextDocumentToolStripMenuItem1.Click
        createTabpage(TabPageCtrlRichWebPaf.richtext, "", False)

    End Sub
#End Region

#Region "XPS, Docx File"
    ''' <summary>
    ''' Lets the user pick a single .xps file and opens it in a new tab; cancelling the dialog does
    ''' nothing.
    ''' </summary>
    Sub BrowseXPSFile()
        Try
            Dim filed As New Windows.Forms.OpenFileDialog
            With filed
                .Title = "XPS eBook"
                .Filter = "XPS eBook(*.xps)|*.xps"
            End With
            If filed.ShowDialog = DialogResult.OK Then
                OpenTheFileToTabPage(filed.FileName, False)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub XPSDocumentToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles XPSDocumentToolStripMenuItem.Click
        BrowseXPSFile()

    End Sub
    ''' <summary>
    ''' Same flow as BrowseXPSFile, but the dialog's filter limits the choice to .docx files.
    ''' </summary>
    Sub BrowseDocxFile()
        Try
            Dim filed As New Windows.Forms.OpenFileDialog
            With filed
                .Title = "docX eBook"
                .Filter = "docX eBook(*.docx)|*.docx"
            End With
            If filed.ShowDialog = DialogResult.OK Then
                OpenTheFileToTabPage(filed.FileName, False)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DocXDocumentToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DocXDocumentToolStripMenuItem.Click
        BrowseDocxFile()
    End Sub

    ''' <summary>
    ''' Opens a start page tab; any failure while creating it is swallowed.
    ''' </summary>
    Private Sub StartpageToolStripMenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartpageToolStripMenuItem33.Click
        Try
            createTabpage(TabPageCtrlRichWebPaf.startpage, "", False)
        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "PdfToText, EPub Ebook"
    'Convert PDF to Text file use external pdftotext
    Private Sub PdfToTextDocumentToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PdfToTextDocumentToolStripMenuItem.Click
        ' Asks for a PDF file and hands its path to convertpdftotext, which shows either the
        ' converted text or a failure message.
        Try
            Dim filed As New Windows.Forms.OpenFileDialog
            With filed
                .Title = "Pdf Document Convert to Plain Text File Format Document"
                .Filter = "Pdf Document(*.pdf)|*.pdf"
            End With
            If filed.ShowDialog = DialogResult.OK Then
                convertpdftotext(filed.FileName)
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Runs the external pdftotext converter on the chosen PDF, waits for it to finish, and opens
    ''' the text file it produced in a new tab.
    ''' </summary>
    Sub convertpdftotext(ByVal spath As String)
        ' The output lands in the temp folder under the PDF's name with a .txt extension; for
        ' example, a file book.pdf becomes book.txt there.
        Dim saveto As String = System.IO.Path.GetTempPath & "\" & System.IO.Path.GetFileNameWithoutExtension(spath) & ".txt"

        Try
            Dim pdftexe As String = "pdftotext.exe"
            ' The converter is started by its full path in the application folder, which is also
            ' the working directory (Mono looks for a bare name in the current directory only).
            Dim pdftotextFolder As String = Application.StartupPath
            ' Both paths are wrapped in double quotes so paths containing spaces reach the
            ' converter whole, with the input path first and the output path second.
            Dim argus As String = Chr(34) & spath & "" & Chr(34) & " " & Chr(34) & saveto & Chr(34)
            Dim proStartInfo As New ProcessStartInfo
            With proStartInfo
                .WorkingDirectory = pdftotextFolder
                .FileName = pdftotextFolder & "\" & pdftexe
                .Arguments = argus
                .CreateNoWindow = True
                .WindowStyle = ProcessWindowStyle.Minimized
            End With
            ' If the converter cannot be started, Process.Start throws, the Catch skips the wait,
            ' and only the file check below decides the outcome.
            Dim converter As Process = Process.Start(proStartInfo)
            ' WaitForExit blocks the UI thread until the converter ends, and Sleep then pauses it
            ' for a further 3000 ms.
            converter.WaitForExit()

            Sleep(3000)
        Catch ex As Exception
        End Try
        ' Success is judged only by whether the text file exists at the expected path.
        If IO.File.Exists(saveto) Then
            OpenTheFileToTabPage(saveto, False)
        Else
            MsgBox("Sorry, the pdf file can not convert to plain text format file", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Lets the user pick a single .epub file and opens it in a new tab through
    ''' OpenTheFileToTabPage.
    ''' </summary>
    Private Sub EPubEBookDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EPubEBookDocumentToolStripMenuItem.Click

        Try
            Dim filed As New Windows.Forms.OpenFileDialog
            With filed
                .Title = "ePub eBook"
                .Filter = "ePub eBook(*.epub)|*.epub"
            End With
            If filed.ShowDialog = DialogResult.OK Then
                OpenTheFileToTabPage(filed.FileName, False)
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#End Region

#Region "Close Page"

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Closes the selected tab through closeSelectedTabPage.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        closeSelectedTabPage()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' With no Handles clause, this runs only if attached with AddHandler; it opens an empty rich
    ''' text tab.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        createTabpage(TabPageCtrlRichWebPaf.richtext, "", False)
    End Sub

#End Region
#Region "switch to toolbox"
    ''' <summary>
    ''' Shows or hides the three rich-text menu items together; called with no argument, it hides
    ''' them.
    ''' </summary>
    Public Sub switchrtftoolmanu(Optional ByVal onoff As Boolean = False)
        Try
            If onoff = False Then
                RichTextDocumentToolStripMenuItem.Visible = False
                CleanAllTextToolStripMenuItem.Visible = False
                ReadFromPointerToolStripMenuItem.Visible = False
            ElseIf onoff = True Then
                RichTextDocumentToolStripMenuItem.Visible = True
                CleanAllTextToolStripMenuItem.Visible = True
                ReadFromPointerToolStripMenuItem.Visible = True
            Else

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shows the toolstrip that matches the kind of tab passed in and hides the rest; with no
    ''' argument it takes the nullpage branch, which hides all four toolstrips and returns early.
    ''' </summary>
    Public Sub SwitchTooboxWebRich(Optional ByVal t As TabPageCtrlRichWebPaf = TabPageCtrlRichWebPaf.nullpage)
        Try
            ' All four toolstrips are moved back to (0, 0) before any visibility change, so
            ' whichever one is shown starts at the top-left of its container.
            ToolStripWeb.Location = New Drawing.Point(0, 0)
            ToolStripRichTxt.Location = New Drawing.Point(0, 0)
            ToolStrip7WPF.Location = New Drawing.Point(0, 0)
            ToolStrip7wpfflowdoc.Location = New Drawing.Point(0, 0)
            ' A start page always hides the reading area; any other kind shows it only while
            ' ToolStripMenuItem1 is checked, and otherwise leaves it unchanged.
            If t = TabPageCtrlRichWebPaf.startpage Then
                SetReadingAreaHide()
            ElseIf ToolStripMenuItem1.CheckState = CheckState.Checked Then
                SetReadingAreaShow()
            Else

            End If
            If t = TabPageCtrlRichWebPaf.nullpage Then
                TextBox1sPath.ForeColor = Drawing.Color.Silver
                TextBox1sPath.BorderStyle = BorderStyle.FixedSingle
                ToolStripWeb.Visible = False
                ToolStripRichTxt.Visible = False
                ToolStrip7WPF.Visible = False
                ToolStrip7wpfflowdoc.Visible = False
                Me.PerformLayout()
                switchrtftoolmanu()
                Exit Sub
            ElseIf t = TabPageCtrlRichWebPaf.pdfpage Then
                TextBox1sPath.ForeColor = Drawing.Color.Silver

                switchrtftoolmanu()
            End If
            ' A web page is the only kind that gets black path text in a 3D border and an expanded
            ' Panel2 in SplitContainer2.
            If t = TabPageCtrlRichWebPaf.webpage Then
                TextBox1sPath.ForeColor = Drawing.Color.Black
                TextBox1sPath.BorderStyle = BorderStyle.Fixed3D
                ToolStripWeb.Visible = True
                ToolStripRichTxt.Visible = False
                SplitContainer2.Panel2Collapsed = False
                ToolStrip7WPF.Visible = False
                ToolStrip7wpfflowdoc.Visible = False
                Me.PerformLayout()
                switchrtftoolmanu()
            ElseIf t = TabPageCtrlRichWebPaf.richtext Then
                TextBox1sPath.ForeColor = Drawing.Color.Silver
                TextBox1sPath.BorderStyle = BorderStyle.FixedSingle
                ToolStripWeb.Visible = False
                ToolStripRichTxt.Visible = True
                ToolStrip7WPF.Visible = False
                SplitContainer2.Panel2Collapsed = True
                ToolStrip7wpfflowdoc.Visible = False
                Me.PerformLayout()
                switchrtftoolmanu(True)
            ElseIf t = TabPageCtrlRichWebPaf.wpfpage Then
                TextBox1sPath.ForeColor = Drawing.Color.Silver
                TextBox1sPath.BorderStyle = BorderStyle.FixedSingle
                ToolStripWeb.Visible = False
                ToolStripRichTxt.Visible = False
                ToolStrip7WPF.Visible = True
                SplitContainer2.Panel2Collapsed = True
                ToolStrip7wpfflowdoc.Visible = False
                Me.PerformLayout()
                switchrtftoolmanu()
            ElseIf t = TabPageCtrlRichWebPaf.wpfflowdocxpage Then
                TextBox1sPath.ForeColor = Drawing.Color.Silver
                TextBox1sPath.BorderStyle = BorderStyle.FixedSingle
                ToolStripWeb.Visible = False
                ToolStripRichTxt.Visible = False
                ToolStrip7WPF.Visible = False
                SplitContainer2.Panel2Collapsed = True
                ToolStrip7wpfflowdoc.Visible = True
                Me.PerformLayout()
            ElseIf t = TabPageCtrlRichWebPaf.startpage Then
                TextBox1sPath.ForeColor = Drawing.Color.Silver
                TextBox1sPath.BorderStyle = BorderStyle.FixedSingle
                ToolStripWeb.Visible = False
                ToolStripRichTxt.Visible = False
                ToolStrip7WPF.Visible = False
                SplitContainer2.Panel2Collapsed = True
                ToolStrip7wpfflowdoc.Visible = True

                Me.PerformLayout()
                switchrtftoolmanu()
            ElseIf t = TabPageCtrlRichWebPaf.epubpage Then
                TextBox1sPath.ForeColor = Drawing.Color.Silver
                TextBox1sPath.BorderStyle = BorderStyle.FixedSingle
                ToolStripWeb.Visible = False
                ToolStripRichTxt.Visible = False
                ToolStrip7WPF.Visible = False
                SplitContainer2.Panel2Collapsed = True
                ToolStrip7wpfflowdoc.Visible = True

                Me.PerformLayout()
                switchrtftoolmanu()
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region

End Class
