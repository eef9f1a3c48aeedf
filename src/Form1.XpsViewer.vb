' Handles XPS viewer actions for Form1's tabs. Each handler takes the selected tab page, treats
' its first control as an ElementHost whose child is the WpfUserControl, and passes the request to
' that control: exporting pages to PNG or XPS, merging a folder of XPS files, saving, page
' navigation, bookmarks, font, rotation, paper size and watermark. The export, merge and save
' handlers report success or the exception message in a message box, and the bulk ones also set
' the status label. The navigation, bookmark and formatting handlers swallow every exception.
' Bookmarks are plain text files under the startup folder's xps subfolder; WpsPageViewNo keeps the
' self-bookmark current, and the resume handlers read the files back.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Export XPS"

    ''' <summary>
    ''' Writes the viewer's current page to a PNG file chosen in a save dialog. Cancelling the
    ''' dialog writes nothing, and with no Try block any failed cast or write goes up to the caller.
    ''' </summary>
    Private Sub ExportAsPictureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
        Dim eh As Integration.ElementHost = tabp.Controls(0)
        Dim viewer As WpfUserControl = eh.Child
        Dim pageno As String = viewer.GetWPSCurrentViewPageIDno

        Dim saveFileDialog1 As SaveFileDialog = New SaveFileDialog()
        saveFileDialog1.Filter = "Image Files(*.png)|*.png"


        If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim savepath As String = saveFileDialog1.FileName
            viewer.ExportWPSpageToPicture(pageno, savepath)
        End If
    End Sub
    Private Sub ExportXPSPageToPNGImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportXPSPageToPNGImageToolStripMenuItem.Click
        Try


            ' Each tab page holds an ElementHost as its first control, and that host's child is
            ' the WpfUserControl. A tab of another kind fails these casts, and the Catch ends the
            ' action with its message.
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            ' The viewer's page number is 1-based, as in the message below. It is kept as a String
            ' and converted implicitly when used in arithmetic.
            Dim pageno As String = viewer.GetWPSCurrentViewPageIDno

            Dim saveFileDialog1 As SaveFileDialog = New SaveFileDialog()
            saveFileDialog1.Filter = "Image Files(*.png)|*.png"

            If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim savepath As String = saveFileDialog1.FileName
                ' The export takes a zero-based page index, so the shown number is reduced by one;
                ' for example, viewing page 3 exports index 2.
                viewer.ExportWPSpageToPicture(pageno - 1, savepath)

                MsgBox("Page No : " & pageno & vbNewLine & "Output : " & savepath, MsgBoxStyle.Information, "Successful export xps page to image file")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Export xps page to image file")
        End Try
    End Sub
    Private Sub ExportAllPageToFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAllPageToFolderToolStripMenuItem.Click
        Try


            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            ' Read once before the dialog opens. The loop below exports exactly this many pages.
            Dim totalpagecount As Integer = viewer.GetWPStotalPageCount
            Dim folderBrowser As New FolderBrowserDialog()
            folderBrowser.ShowNewFolderButton = True
            If folderBrowser.ShowDialog() = DialogResult.OK Then
                ' The status label goes to in progress only after a folder is chosen, so a
                ' cancelled dialog leaves it unchanged.
                ToolStripLabel7StatueText.Text = "in progress.." ' update label
                Dim folder As String = folderBrowser.SelectedPath
                ' Takes the last segment of the chosen path to use as a file name prefix; for
                ' C:\out\scans, GetDirectoryName gives C:\out, and removing C:\out\ leaves scans.
                Dim name As String = folder.Replace((System.IO.Path.GetDirectoryName(folder) & "\"), "")
                Dim sourcexpspath As String = ""
                ' Indexes run from 0 to count-1. A document with zero pages runs no iterations and
                ' still reports Done.
                For i As Integer = 0 To totalpagecount - 1
                    ' Files are numbered from 1; for the folder scans, a 3-page document gives
                    ' scans1.png, scans2.png and scans3.png, overwriting any files with the same
                    ' names.
                    sourcexpspath = folder & "\" & name & (i + 1) & ".png"
                    viewer.ExportWPSpageToPicture(i, sourcexpspath)
                Next
                ToolStripLabel7StatueText.Text = "Done." ' update label
                MsgBox("Total Page : " & totalpagecount & vbNewLine & "Output : " & folder, MsgBoxStyle.Information, "Successful export all xps page to image file")
            End If
        Catch ex As Exception
            ' A page that can't be written, such as in a folder denied or full, stops the export.
            ToolStripLabel7StatueText.Text = "Failed." ' update label
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Export all xps page to image file")
        End Try
    End Sub
    Private Sub ExportXPSPageToSingleXPSDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportXPSPageToSingleXPSDocumentToolStripMenuItem.Click
        Try


            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            ' The shown 1-based page number; it is reduced by one for the export below.
            Dim pageno As String = viewer.GetWPSCurrentViewPageIDno

            Dim saveFileDialog1 As SaveFileDialog = New SaveFileDialog()
            ' The save dialog lists only .xps files, and the chosen path gets a new XPS document
            ' holding just the current page.
            saveFileDialog1.Filter = "XPS Files(*.xps)|*.xps"

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim savepath As String = saveFileDialog1.FileName
                ' Same 1-based to zero-based conversion as the PNG export, so page 5 is written
                ' from index 4.
                viewer.ExportWPSpageToXPSdoc(pageno - 1, savepath)
                MsgBox("Page No : " & pageno & vbNewLine & "Output : " & savepath, MsgBoxStyle.Information, "Successful export xps page to xps file")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Export xps page to xps file")
        End Try
    End Sub
    Private Sub ExportAllXPSPageToFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportAllXPSPageToFolderToolStripMenuItem.Click
        Try


            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            Dim totalpagecount As Integer = viewer.GetWPStotalPageCount
            Dim folderBrowser As New FolderBrowserDialog()
            folderBrowser.ShowNewFolderButton = True
            If folderBrowser.ShowDialog() = DialogResult.OK Then
                ToolStripLabel7StatueText.Text = "in progress.." ' update label
                Dim folder As String = folderBrowser.SelectedPath
                Dim sourcexpspath As String = ""
                For i As Integer = 0 To totalpagecount - 1
                    ' Zero-padded to five digits so the file names sort in page order; page 1
                    ' becomes 00001.xps and page 12 becomes 00012.xps.
                    sourcexpspath = folder & "\" & String.Format("{0:D5}", i + 1) & ".xps"
                    ' Each page becomes its own single-page XPS file. A failure on any page ends
                    ' the loop, and the pages already written stay on disk.
                    viewer.ExportWPSpageToXPSdoc(i, sourcexpspath)
                Next
                ToolStripLabel7StatueText.Text = "Done." ' update label
                MsgBox("Total Page : " & totalpagecount & vbNewLine & "Output : " & folder, MsgBoxStyle.Information, "Successful export all xps page to xps file")
            End If
        Catch ex As Exception
            ToolStripLabel7StatueText.Text = "Failed." ' update label
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Export all xps page to xps file")
        End Try
    End Sub
    Private Sub MergeAllXPSDocumentFromFolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MergeAllXPSDocumentFromFolderToolStripMenuItem.Click
        Try
            Dim ans As DialogResult
            ' MsgBox returns a MsgBoxResult, which is compared here with DialogResult.No; both
            ' values are 7, so answering No ends the merge before any dialog or file work.
            ans = MsgBox("Please put the source file in increment orientation, 0001.xps 0002.xps", MsgBoxStyle.YesNo, "Merge All XPSDocument")
            If ans = DialogResult.No Then Return
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            Dim count As Integer = 0

            Dim folderBrowser As New FolderBrowserDialog()
            folderBrowser.ShowNewFolderButton = True
            If folderBrowser.ShowDialog() = DialogResult.OK Then
                ToolStripLabel7StatueText.Text = "in progress.." ' update label
                Dim folder As String = folderBrowser.SelectedPath
                ' Counts only the .xps files directly in the chosen folder, not in subfolders, and
                ' the count is used only in the success message.
                count = System.IO.Directory.GetFiles(folder, "*.xps").Count

                ' Merged output goes into an output subfolder of the source folder. Because it is
                ' a subfolder, the top-level file count above never includes it, and neither do
                ' later counts of the same folder.
                Dim outfolder As String = folder & "\output"
                If Not System.IO.Directory.Exists(outfolder) Then
                    System.IO.Directory.CreateDirectory(outfolder)
                End If
                ' The viewer does the actual merge from the source folder into the output folder.
                ' The order of the input files depends on that method, which is why the prompt
                ' above asks for incrementing names.
                viewer.RollupAllXpsDocIntoOne(folder, outfolder)
                ToolStripLabel7StatueText.Text = "Done." ' update label
                MsgBox("Total Files : " & count & vbNewLine & "Output : " & outfolder, MsgBoxStyle.Information, "Successful Merge All XPS Document to single file")

            End If
        Catch ex As Exception
            ToolStripLabel7StatueText.Text = "Failed." ' update label
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Merge All XPS Document")
        End Try
    End Sub
    Private Sub SaveCurrentXPSDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveCurrentXPSDocumentToolStripMenuItem.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            ' The page count is read before the save and is used only in the confirmation message.
            Dim totalpagecount As Integer = viewer.GetWPStotalPageCount

            Dim saveFileDialog1 As SaveFileDialog = New SaveFileDialog()
            saveFileDialog1.Filter = "XPS Files(*.xps)|*.xps"
            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim savepath As String = saveFileDialog1.FileName

                ' Saves the viewer's whole current document to the chosen path.
                viewer.SaveCurrentXPSdoc(savepath)


                MsgBox("Total Page : " & totalpagecount & vbNewLine & "Output : " & savepath, MsgBoxStyle.Information, "Successful save xps document")


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Save xps document")
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Public entry point that shows a document path in the path text box and as the tooltip of the
    ''' selected tab. Any exception, such as having no tab selected, is swallowed.
    ''' </summary>
    Public Sub wpsXpsDocPath(ByVal spath As String)
        Try
            TextBox1sPath.Text = spath

            Dim tp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            tp.ToolTipText = spath
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Updates the page number box and the of-total label for the selected tab. The number comes
    ''' from the viewer itself, and totalno is used only for the label text.
    ''' </summary>
    Public Sub WpsPageViewNo(ByVal pageid As String, ByVal totalno As String)
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child

            ToolStripTextBox1_wpspageno.Text = viewer.GetWPSCurrentViewPageIDno
            ToolStripLabel9ofTotalPage.Text = "of " & totalno
            ' The text is compared with the Integer 1 by implicit conversion. Every page view
            ' other than the first overwrites the self-bookmark file, so resuming later returns to
            ' the last page that was not page 1.
            If ToolStripTextBox1_wpspageno.Text <> 1 Then
                Addxpsdocselfbookmark()
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripButton6Goto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6Goto.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child

            ' Implicit String to Integer conversion. Text that is empty or not a number throws,
            ' and the empty Catch turns the click into a no-op.
            Dim goto_pageno As Integer = ToolStripTextBox1_wpspageno.Text
            ' Setting GotoPageNo is how the viewer is told to move; the value is the 1-based
            ' number typed by the user.
            viewer.GotoPageNo = goto_pageno


            ' A short busy-wait on the UI thread before the box is rewritten with the requested
            ' number.
            Threading.Thread.SpinWait(1000)
            ToolStripTextBox1_wpspageno.Text = goto_pageno
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Writes the self-bookmark file StartupPath\xps\&lt;name&gt;\&lt;name&gt;_selfbookmark.txt,
    ''' creating the folder when needed. For a document named report, it writes
    ''' xps\report\report_selfbookmark.txt.
    ''' </summary>
    Sub Addxpsdocselfbookmark()
        Try


            Dim pageid As Integer

            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            pageid = viewer.GetWPSCurrentViewPageIDno

            Dim tbfilename As String = viewer.getXPSfilename
            Dim foldername As String = Application.StartupPath & "\xps\" + tbfilename
            If Not IO.Directory.Exists(foldername) Then
                IO.Directory.CreateDirectory(foldername)
            End If
            foldername = foldername & "\" & tbfilename & "_selfbookmark.txt"

            ' False opens the file for overwrite, not append, so the file always holds just the
            ' latest file= and pageid= pair.
            Dim writer As New IO.StreamWriter(foldername, False)

            pageid = viewer.GetWPSCurrentViewPageIDno 'This function will get the page ID of it text(Goto And Selfbookmark with it text ID no)
            writer.WriteLine("file=" & viewer.getdocumentpath)
            ' The pageid= line is the one ResumeSelfBookmarkToolStripMenuItem_Click parses back.
            writer.WriteLine("pageid=" & pageid)

            writer.Flush()
            writer.Close()

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same layout as the self-bookmark, but the file is
    ''' StartupPath\xps\&lt;name&gt;\&lt;name&gt;.txt. It is written only on request through
    ''' ToolStripMenuItem31, so automatic page changes never overwrite it.
    ''' </summary>
    Sub Addxpsdocbookmark()
        Try


            Dim pageid As Integer

            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            pageid = viewer.GetWPSCurrentViewPageIDno

            Dim tbfilename As String = viewer.getXPSfilename
            Dim foldername As String = Application.StartupPath & "\xps\" + tbfilename
            If Not IO.Directory.Exists(foldername) Then
                IO.Directory.CreateDirectory(foldername)
            End If
            foldername = foldername & "\" & tbfilename & ".txt"

            ' Overwrites any earlier manual bookmark for the same file name, so only one manual
            ' bookmark exists per document name.
            Dim writer As New IO.StreamWriter(foldername, False)

            pageid = viewer.GetWPSCurrentViewPageIDno 'This function will get the page ID of it text(Goto And Selfbookmark with it text ID no)
            writer.WriteLine("file=" & viewer.getdocumentpath)
            writer.WriteLine("pageid=" & pageid)

            writer.Flush()
            writer.Close()

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripMenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem31.Click
        ' Saves a manual bookmark of the current page; any error inside is swallowed, so no
        ' message appears.
        Addxpsdocbookmark()
    End Sub

    ''' <summary>
    ''' Reads the self-bookmark file written by Addxpsdocselfbookmark and jumps to its page. A
    ''' missing file makes the StreamReader throw, which the empty Catch turns into no action.
    ''' </summary>
    Private Sub ResumeSelfBookmarkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResumeSelfBookmarkToolStripMenuItem.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            Dim tbfilename As String = viewer.getXPSfilename
            Dim foldername As String = Application.StartupPath & "\xps\" + tbfilename
            ' The folder is created even though this handler only reads, so the first resume on a
            ' new document leaves an empty folder behind.
            If Not IO.Directory.Exists(foldername) Then
                IO.Directory.CreateDirectory(foldername)
            End If
            foldername = foldername & "\" & tbfilename & "_selfbookmark.txt"

            Dim Reader As New IO.StreamReader(foldername)
            Dim pageid As Integer = 0
            ' Every line is scanned and each pageid= line overwrites the last, so the final one
            ' wins. If the file has none, pageid stays 0.
            While Reader.Peek >= 0
                Dim str As String = ""
                str = Reader.ReadLine()
                If str.StartsWith("pageid=") Then
                    ' CInt throws on text that is not a number, which ends the resume before the
                    ' viewer moves.
                    pageid = CInt(str.Replace("pageid=", "").Trim())
                End If
            End While

            Reader.Close()

            viewer.GotoPageNo = pageid
            Threading.Thread.SpinWait(1000)
            ' The box shows the bookmarked number, not a value read back from the viewer.
            ToolStripTextBox1_wpspageno.Text = pageid

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Resumes from the manual bookmark file &lt;name&gt;.txt in the same way the self-bookmark
    ''' resume reads its own file.
    ''' </summary>
    Private Sub ToolStripMenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem32.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            Dim tbfilename As String = viewer.getXPSfilename
            Dim foldername As String = Application.StartupPath & "\xps\" + tbfilename
            If Not IO.Directory.Exists(foldername) Then
                IO.Directory.CreateDirectory(foldername)
            End If
            foldername = foldername & "\" & tbfilename & ".txt"

            Dim Reader As New IO.StreamReader(foldername)
            Dim pageid As Integer = 0
            While Reader.Peek >= 0
                Dim str As String = ""
                str = Reader.ReadLine()
                If str.StartsWith("pageid=") Then
                    pageid = CInt(str.Replace("pageid=", "").Trim())
                End If
            End While

            Reader.Close()

            ' A file without a pageid= line sends 0 here, and what the viewer does with 0 is up to
            ' GotoPageNo.
            viewer.GotoPageNo = pageid
            Threading.Thread.SpinWait(1000)
            ToolStripTextBox1_wpspageno.Text = pageid
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton6FirstPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6FirstPage.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            ' The DocumentViewer handles the move; WpsPageViewNo, not this handler, refreshes the
            ' page number box.
            viewer.DocumentViewer1.FirstPage()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton6lastpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6lastpage.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            viewer.DocumentViewer1.LastPage()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton6PreviousPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6PreviousPage.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            viewer.DocumentViewer1.PreviousPage()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton6nextpage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6nextpage.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            viewer.DocumentViewer1.NextPage()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Changes only the font family of the DocumentViewer. The dialog hides color and Apply, and
    ''' any size or style picked in it is dropped.
    ''' </summary>
    Private Sub FontStyleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontStyleToolStripMenuItem.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child

            Dim fontsetting As New System.Windows.Forms.FontDialog
            fontsetting.ShowColor = False
            fontsetting.ShowApply = False
            ' Preselects the viewer's current font in the dialog. The size of 1 only satisfies the
            ' Font constructor and is never used.
            fontsetting.Font = New System.Drawing.Font(viewer.GetDocumentViewerFont, 1)
            If fontsetting.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Turns the chosen WinForms font name into a WPF FontFamily, the type the WPF
                ' DocumentViewer property takes.
                Dim wpf_font As New System.Windows.Media.FontFamily(fontsetting.Font.Name)
                viewer.DocumentViewer1.FontFamily = wpf_font
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub RotateXPSPagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RotateXPSPagesToolStripMenuItem.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            ' Each click rotates by a fixed 90, so four clicks come back to the start.
            viewer.RotateXpsDoc(90)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChangeDocumentSizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeDocumentSizeToolStripMenuItem.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child

            Dim changewpsxpspagesize As New ChangeXPSpaperSizeDialog1
            With changewpsxpspagesize
                ' Fills the dialog with the document's current height and width so the user edits
                ' existing values.
                .paperheight = viewer.getdocumentHeight
                .paperwidth = viewer.getdocumentWidth()
            End With

            If changewpsxpspagesize.ShowDialog() = DialogResult.OK Then
                Dim getwidth As Integer = changewpsxpspagesize.Getwidth
                Dim getheight As Integer = changewpsxpspagesize.Getheight
                ' The dialog's values are taken as Integer and passed width first, then height.
                viewer.ChangeXpspapersize(getwidth, getheight)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub WatermarkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WatermarkToolStripMenuItem.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim eh As Integration.ElementHost = tabp.Controls(0)
            Dim viewer As WpfUserControl = eh.Child
            ' The dialog supplies the watermark text and a System.Drawing color, both passed
            ' unchanged to the viewer.
            Dim dialog1 As New CreateWatermarkDialog1
            If dialog1.ShowDialog() = DialogResult.OK Then
                Dim watermarktext As String = dialog1.getwatermarktext
                Dim getcolor As Drawing.Color = dialog1.getcolor

                viewer.CreateWpsWatermark(getcolor, watermarktext)
            End If
        Catch ex As Exception

        End Try
    End Sub



    ''' <summary>
    ''' Works only on tabs tagged web; any other tab falls through the Select Case and nothing
    ''' happens. Selects the whole page, applies HTML font size 1 with the FontSize command, and
    ''' then clears the selection.
    ''' </summary>
    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)

            Select Case tabp.Tag
                Case "web"
                    Dim webv As WebBrowser = tabp.Controls(0)
                    With webv.Document

                        Dim sa As Object = "1"
                        Dim bi As Object = Nothing

                        ' The FontSize command acts on the selection, so SelectAll must come
                        ' first, or the size would apply only to whatever is already selected.
                        .ExecCommand("SelectAll", False, bi)
                        .ExecCommand("FontSize", False, sa)
                        ' Clears the selection that SelectAll made.
                        .ExecCommand("Unselect", False, bi)
                    End With


            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as ToolStripMenuItem18 but applies HTML font size 2, one step larger on the command's 1
    ''' to 7 scale.
    ''' </summary>
    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        Try
            Dim tabp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)

            Select Case tabp.Tag
                Case "web"
                    Dim webv As WebBrowser = tabp.Controls(0)
                    With webv.Document

                        Dim sa As Object = "2"
                        Dim bi As Object = Nothing

                        .ExecCommand("SelectAll", False, bi)
                        .ExecCommand("FontSize", False, sa)
                        .ExecCommand("Unselect", False, bi)
                    End With


            End Select
        Catch ex As Exception
        End Try
    End Sub

End Class
