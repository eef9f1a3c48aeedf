' Formatting commands act on the RichTextBox that is the first child of the selected tab page, and
' most of them act only when that page's Tag is "rtf". Printing passes the box's plain text
' through the shared stringToPrint field: BeginPrint fills it, each PrintPage draws what fits and
' cuts that part off, and EndPrint empties it. The last region builds file-manager tree nodes.
' addfolder fills a root node for one FileManagerTreeView mode and hands file listing to addfile,
' which can also call addSubFolder. Folder and file nodes carry their full path in ToolTipText and
' their kind in Tag.
Imports System.IO
Imports System.Xml
Imports System.Management
Imports System.Security.Permissions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'print document

#Region " Menu Strip "

    ' Change the font of the document.
    Private Sub ToolStripMenuItem6ResizeFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6ResizeFont.Click
        ' Any exception is caught and dropped, so the click then does nothing. This covers no open
        ' tab, where SelectedIndex is -1, and a first child that is not a RichTextBox.
        Try
            Dim tp As TabPage
            ' The TabControl's Controls collection holds its TabPages in tab order, so the
            ' selected index picks the current page.
            tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            ' Pages with any other Tag fall through the Select and are left unchanged.
            Select Case tp.Tag
                Case "rtf"
                    Dim rtb As RichTextBox
                    ' The text box is assumed to be the page's first child control.
                    rtb = tp.Controls(0)
                    ' Show the dialog and set the text's font to the
                    ' user's selection if they don't cancel.
                    FontDialog1.Font = rtb.Font
                    If FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK _
                    Then
                        ' Setting Font restyles the whole box, unlike the color and alignment
                        ' handlers, which change only the selection.
                        rtb.Font = FontDialog1.Font
                    End If
            End Select
        Catch ex As Exception
        End Try


    End Sub

    ' Change the color of the selected text.
    Private Sub ColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorToolStripMenuItem.Click
        Try
            Dim tp As TabPage
            tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case tp.Tag
                Case "rtf"
                    Dim rtb As RichTextBox
                    rtb = tp.Controls(0)
                    ' Show the dialog and set the text's color to the
                    ' user's selection if they don't cancel.
                    If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' SelectionColor colors only the selected text, or the text typed next at
                        ' the caret when nothing is selected. The dialog is not preloaded here, so
                        ' it opens on whatever ColorDialog1 last held, which can be the background
                        ' color set by the handler below.
                        rtb.SelectionColor = ColorDialog1.Color
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ' Change the direction of the text.
    Private Sub RightToLeftToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RightToLeftToolStripMenuItem.Click
        Try
            Dim tp As TabPage
            Dim rtb As RichTextBox
            tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            ' There is no Tag check here. A first child that is not a RichTextBox throws on this
            ' assignment, before the check mark changes.
            rtb = tp.Controls(0)

            Dim mi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            ' The menu item's check mark, not the box, decides the new direction. An Indeterminate
            ' state matches neither case and changes nothing.
            Select Case mi.CheckState
                Case CheckState.Checked
                    mi.CheckState = CheckState.Unchecked
                    ' Inherit makes the box follow its parent page's direction instead of forcing
                    ' No.
                    rtb.RightToLeft = Windows.Forms.RightToLeft.Inherit
                Case CheckState.Unchecked
                    mi.CheckState = CheckState.Checked
                    rtb.RightToLeft = Windows.Forms.RightToLeft.Yes
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ' Find Text
    Private Sub ToolStripSplitButton1Findrtftext_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1Findrtftext.ButtonClick
        Try
            Dim tp As TabPage
            Dim rtb As RichTextBox
            Dim findtext As String
            Dim Idx As Integer
            tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case tp.Tag
                Case "rtf"
                    rtb = tp.Controls(0)
                    findtext = ToolStripTextBox1findtext.Text
                    If findtext.Length > 0 Then
                        ' Each click resumes from findnexttext, just past the previous match, so
                        ' repeated clicks walk forward through the text. For example, "cat" found
                        ' at index 10 makes the next search start at 13. Past the last match, or
                        ' past the end of a shorter document, the search wraps to the top.
                        If findnexttext > rtb.TextLength Then findnexttext = 0
                        ' WholeWord means "cat" is not matched inside "category". Find returns -1
                        ' when nothing is found from the start index onward.
                        Idx = rtb.Find(findtext, findnexttext, RichTextBoxFinds.WholeWord)
                        ' A second search from index 0 gives the wrap to the top when the rest of
                        ' the text has no match.
                        If Idx < 0 Then Idx = rtb.Find(findtext, 0, RichTextBoxFinds.WholeWord)
                        ' Mono's Find does not select the match, so it is selected here.
                        If Idx >= 0 Then rtb.Select(Idx, findtext.Length)
                        ' With no match anywhere, the next search starts again from the top.
                        findnexttext = If(Idx >= 0, Idx + findtext.Length, 0)
                        ' Focus goes back to the box so the highlighted match is visible rather
                        ' than the toolbar text box.
                        rtb.Focus()
                    End If
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ' Align text to the left.
    Private Sub LeftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftToolStripMenuItem.Click, ToolStripMenuItem1Left.Click
        ' Two menu items share this handler, as they do for the right and center alignment
        ' handlers below.
        Try
            Dim tp As TabPage
            tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case tp.Tag
                Case "rtf"
                    Dim rtb As RichTextBox
                    rtb = tp.Controls(0)
                    ' SelectionAlignment applies to each paragraph the selection touches, or to
                    ' the caret's paragraph.
                    rtb.SelectionAlignment = HorizontalAlignment.Left
            End Select
        Catch ex As Exception
        End Try

    End Sub

    ' Align text to the right.
    Private Sub AlignRightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignRightToolStripMenuItem.Click, ToolStripMenuItem1Right.Click
        Try
            Dim tp As TabPage
            tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case tp.Tag
                Case "rtf"
                    Dim rtb As RichTextBox
                    rtb = tp.Controls(0)
                    ' Same pattern as left alignment; only "rtf" pages are changed.
                    rtb.SelectionAlignment = HorizontalAlignment.Right
            End Select
        Catch ex As Exception
        End Try

    End Sub

    ' Center the text.
    Private Sub AlignCenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlignCenterToolStripMenuItem.Click, ToolStripMenuItem1Center.Click
        Try
            Dim tp As TabPage
            tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case tp.Tag
                Case "rtf"
                    Dim rtb As RichTextBox
                    rtb = tp.Controls(0)
                    ' Same pattern as left alignment; only "rtf" pages are changed.
                    rtb.SelectionAlignment = HorizontalAlignment.Center
            End Select
        Catch ex As Exception
        End Try

    End Sub

    ' Count the number of words.
    Private Sub WordsCountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WordsCountToolStripMenuItem.Click
        Try
            Dim tp As TabPage
            tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case tp.Tag
                Case "rtf"
                    Dim rtb As RichTextBox
                    rtb = tp.Controls(0)
                    ' Spaces, tabs and line breaks separate words; empty text has no word. The
                    ' letters are the characters of the words, so "ab cd" gives 2 words, 4 letters.
                    Dim words() As String = rtb.Text.Split(New [Char]() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                    ' Count() is the LINQ extension on the array and equals words.Length.
                    Dim wrd As Integer = words.Count()
                    ' Punctuation and digits count as letters, so "Hello, world!" reports 2 words
                    ' and 12 letters.
                    Dim letter As Integer = String.Concat(words).Length
                    Dim msg As String = "Word : " & wrd & vbCrLf & "Letter : " & letter
                    ' The modal box blocks until dismissed; the text itself is not changed.
                    MsgBox(msg, MsgBoxStyle.Information, "Word Count")

            End Select
        Catch ex As Exception
        End Try
    End Sub

    ' Change the document's BackColor.
    Private Sub BackgroundColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackgroundColorToolStripMenuItem.Click
        Try
            Dim tp As TabPage
            tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case tp.Tag
                Case "rtf"
                    Dim rtb As RichTextBox
                    rtb = tp.Controls(0)

                    ' The dialog is preloaded with the current background so it opens on that
                    ' color. ColorDialog1 then keeps this color for the text color handler's next
                    ' use.
                    ColorDialog1.Color = rtb.BackColor
                    If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        rtb.BackColor = ColorDialog1.Color
                    End If
            End Select
        Catch ex As Exception
        End Try

    End Sub

    ' Change the document's word wrap property.
    Private Sub WordWrapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WordWrapToolStripMenuItem.Click
        Try
            Dim tp As TabPage
            Dim rtb As RichTextBox
            tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            ' Like the direction toggle, this has no Tag check, and a non-RichTextBox child throws
            ' before the check mark is touched.
            rtb = tp.Controls(0)

            ' The check mark belongs to the menu item, while the setting goes only to the current
            ' page's box.
            Dim mi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            Select Case mi.CheckState
                Case CheckState.Checked
                    mi.CheckState = CheckState.Unchecked
                    ' With WordWrap off, each paragraph stays on one line however wide the box is.
                    rtb.WordWrap = False
                Case CheckState.Unchecked
                    mi.CheckState = CheckState.Checked
                    rtb.WordWrap = True
            End Select
        Catch ex As Exception
        End Try

    End Sub

    ' Toggle the bullet of the selected text.
    Private Sub BulletToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BulletToolStripMenuItem.Click
        Try
            Dim tp As TabPage
            tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case tp.Tag
                Case "rtf"
                    Dim rtb As RichTextBox
                    rtb = tp.Controls(0)
                    ' Reads the selection's current bullet state and sets the opposite, so
                    ' repeated clicks toggle.
                    If rtb.SelectionBullet Then
                        rtb.SelectionBullet = False
                    Else
                        rtb.SelectionBullet = True
                    End If

            End Select
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region " Print Document "
    ''' <summary>
    ''' Runs at the start of every print job, so each job, the preview window's own Print button
    ''' among them, prints the whole text. There is no Tag check and no Catch. With no tab open,
    ''' or a first child that isn't a RichTextBox, the exception reaches the calling click
    ''' handler, which then prints nothing.
    ''' </summary>
    Private Sub ReadTextToPrint() Handles PrintDocument1.BeginPrint
        Dim tp As TabPage
        tp = TabControl1.Controls.Item(TabControl1.SelectedIndex)
        Dim rtb As RichTextBox
        rtb = tp.Controls(0)
        stringToPrint = rtb.Text
    End Sub

    ''' <summary>
    ''' Called once per page after BeginPrint. It draws from stringToPrint and shortens that field,
    ''' so the next page starts where this one stopped.
    ''' </summary>
    Private Sub printDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' MeasureString fills both counters through ByRef arguments.
        Dim charsFitted As Integer = 0
        Dim linesFilled As Integer = 0
        ' The measure uses the form's Font, not the box's, and the page's margin rectangle.
        ' charsFitted becomes the number of characters that fit within it.
        e.Graphics.MeasureString(stringToPrint, Font, e.MarginBounds.Size, StringFormat.GenericTypographic, charsFitted, linesFilled)
        ' The whole remaining text is drawn into the margin rectangle with the same format as the
        ' measure, so only the part counted in charsFitted appears on this page.
        e.Graphics.DrawString(stringToPrint, Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        ' If 1000 characters remain and 400 fit, 600 carry to the next page. An empty text gives
        ' charsFitted 0 and a single blank page.
        stringToPrint = stringToPrint.Substring(charsFitted)
        ' Check for more pages
        e.HasMorePages = (stringToPrint.Length > 0)
    End Sub

    Private Sub printDocument1_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        ' Clearing here is safe: ReadTextToPrint fills the text again when the next job begins.
        stringToPrint = ""
    End Sub

    Private Sub PrintFormToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintFormToolStripMenuItem.Click
        Try
            ' Filling the text here, ahead of BeginPrint doing it again, stops the job before it
            ' starts when the current page holds no text box.
            ReadTextToPrint()
            ' Print sends the job straight to the printer in PrintDocument1's settings without
            ' showing a dialog.
            PrintDocument1.Print()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Try
            ReadTextToPrint()
            ' Mono's preview leaves its own print controller on the document, so the printer's one
            ' is put back for the next print.
            Dim printer As System.Drawing.Printing.PrintController = PrintDocument1.PrintController
            ' The preview renders its pages by running the same BeginPrint, PrintPage and EndPrint
            ' sequence on PrintDocument1.
            PrintPreviewDialog1.ShowDialog()
            PrintDocument1.PrintController = printer
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' The dialog's result is not checked; OK and Cancel both end here.
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' The dialog's result is not checked, and no printing follows from this handler.
        PrintDialog1.ShowDialog()
    End Sub

#End Region

#Region " Methods Form1 Split Document "

    ''' <summary>
    ''' Adds one child node per immediate subfolder of the given path. Deeper levels are not walked.
    ''' </summary>
    Public Sub addSubFolder(ByVal en As TreeNode, Optional ByVal MyDocumentPath As String = "")
        Dim File As String
        Dim Files As String()
        Try
            ' With the default empty path, GetDirectories throws. The Catch drops it, so nothing
            ' is added.
            Files = System.IO.Directory.GetDirectories(MyDocumentPath)
            For Each File In Files
                Dim n As TreeNode
                n = en.Nodes.Add(Path.GetFileName(File))
                ' The full path kept in ToolTipText is what addfile reads back as the folder to
                ' list when no path is passed.
                n.ToolTipText = File
                n.Tag = "folder"
                n = Nothing
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Adds child nodes under en in a way chosen by t: folder contents, one recent entry, bookmark
    ''' XML files, or favorites files. Failures are reported through ShowMessage, not thrown.
    ''' </summary>
    Public Sub addfile(ByVal t As FileManagerTreeView, ByVal en As TreeNode, Optional ByVal GotSubFolder As Boolean = False, Optional ByVal sPath As String = "")
        Dim sFilter As String
        Dim Patterns() As String
        Dim sPattern As String

        Try
            ' Semicolon-separated patterns, split below and searched one at a time.
            sFilter = "*.epub;*.txt;*.rtf;*.log;*.htm;*.html;*.xps;*.odt;*.wpd;*.wps;*.doc"
            Select Case t
                Case FileManagerTreeView.MyFiles

                    Dim sMyPath As String = en.ToolTipText
                    ' A non-empty sPath overrides the folder stored in the node's tooltip.
                    If sPath.Length > 0 Then sMyPath = sPath
                    If GotSubFolder Then
                        ' Subfolders are added before the files, so folders come first among the
                        ' children.
                        addSubFolder(en, sMyPath)
                    End If

                    Patterns = sFilter.Split(";")

                    With en
                        For Each sPattern In Patterns
                            ' Each pattern runs its own search, so nodes are grouped by pattern in
                            ' filter order: all .epub files, then .txt, and so on.
                            For Each sFile In System.IO.Directory.GetFiles(sMyPath, sPattern)
                                Dim n As TreeNode
                                n = en.Nodes.Add(IO.Path.GetFileName(sFile))
                                n.Tag = "files"
                                ' The extension comparison is case-sensitive, so "NOTE.TXT"
                                ' matches no case and keeps the tree's default image.
                                Select Case Path.GetExtension(sFile)
                                    Case ".epub"
                                        n.SelectedImageIndex = 25
                                        n.ImageIndex = 25
                                    Case ".pdf"
                                        n.SelectedImageIndex = 11
                                        n.ImageIndex = 11
                                    Case ".txt"
                                        n.SelectedImageIndex = 12
                                        n.ImageIndex = 12
                                    Case ".log"
                                        n.SelectedImageIndex = 12
                                        n.ImageIndex = 12
                                    Case ".rtf"
                                        ' Rich text files get different images when selected and
                                        ' unselected; every other type uses one image for both.
                                        n.SelectedImageIndex = 6
                                        n.ImageIndex = 13
                                    Case ".xps"
                                        n.SelectedImageIndex = 21
                                        n.ImageIndex = 21
                                    Case ".html"
                                        n.SelectedImageIndex = 10
                                        n.ImageIndex = 10
                                    Case ".htm"
                                        n.SelectedImageIndex = 10
                                        n.ImageIndex = 10
                                    Case ".docx"
                                        n.SelectedImageIndex = 24
                                        n.ImageIndex = 24
                                    Case ".doc"
                                        n.SelectedImageIndex = 24
                                        n.ImageIndex = 24
                                    Case ".odt"
                                        n.SelectedImageIndex = 24
                                        n.ImageIndex = 24
                                    Case ".wpd"
                                        n.SelectedImageIndex = 24
                                        n.ImageIndex = 24
                                End Select
                                ' The full file path goes into the tooltip, just as for folder
                                ' nodes.
                                n.ToolTipText = sFile
                                n = Nothing
                            Next
                        Next
                    End With
                ' Adds a single node for the one path passed in sPath, not a folder listing.
                Case FileManagerTreeView.MyRecentFile
                    Dim n As TreeNode
                    n = en.Nodes.Add(Path.GetFileName(sPath))
                    n.Tag = "files"
                    Select Case Path.GetExtension(sPath)
                        Case ".pdf"
                            n.SelectedImageIndex = 11
                            n.ImageIndex = 11
                        Case ".txt"
                            n.SelectedImageIndex = 12
                            n.ImageIndex = 12
                        Case ".rtf"
                            n.SelectedImageIndex = 6
                            n.ImageIndex = 13
                        Case ".xps"
                            n.SelectedImageIndex = 21
                            n.ImageIndex = 21
                        Case ".html"
                            n.SelectedImageIndex = 10
                            n.ImageIndex = 10
                        Case ".htm"
                            n.SelectedImageIndex = 10
                            n.ImageIndex = 10
                        Case ".docx"
                            n.SelectedImageIndex = 24
                            n.ImageIndex = 24
                        Case ".doc"
                            n.SelectedImageIndex = 24
                            n.ImageIndex = 24
                        Case ".odt"
                            n.SelectedImageIndex = 24
                            n.ImageIndex = 24
                        Case ".wpd"
                            n.SelectedImageIndex = 24
                            n.ImageIndex = 24
                    End Select
                    ' Entries starting with "http", in any case, take the same image as .html
                    ' files, whatever their extension.
                    If sPath.ToLower.StartsWith("http") Then
                        n.SelectedImageIndex = 10
                        n.ImageIndex = 10
                    End If
                    n.ToolTipText = sPath
                    n = Nothing
                ' A "Clear Bookmark" action node comes first, then one node per XML file in the
                ' bookmark subfolder named by this node's text.
                Case FileManagerTreeView.Bookmark
                    Dim n As TreeNode
                    n = en.Nodes.Add("Clear Bookmark")
                    n.ToolTipText = ""
                    n.Tag = "ClearBookmark"
                    n.ImageIndex = 23
                    n = Nothing

                    ' The node's text is a folder name, so joining it to BookmarkPath rebuilds the
                    ' folder that addfolder's BookmarkTOC case listed.
                    Dim sPath1 As String = BookmarkPath & "\" & en.Text

                    With en
                        For Each sFile In System.IO.Directory.GetFiles(sPath1, "*.xml")
                            Dim n1 As TreeNode
                            n1 = en.Nodes.Add(Path.GetFileNameWithoutExtension(sFile))
                            n1.Tag = "xmlbookmark"
                            Select Case Path.GetExtension(sFile)
                                Case ".xml"
                                    n1.SelectedImageIndex = 18
                                    n1.ImageIndex = 18
                            End Select
                            n1.ToolTipText = sFile
                            n1 = Nothing
                        Next
                    End With

                ' Same layout as the bookmark case, but with a "Clear Favorites" node and the
                ' folder under IEFavPath.
                Case FileManagerTreeView.isNull
                    Dim n As TreeNode
                    n = en.Nodes.Add("Clear Favorites")
                    n.ToolTipText = ""
                    n.Tag = "ClearFavorites"
                    n.ImageIndex = 23
                    n = Nothing

                    Dim sPath1 As String = IEFavPath & "\" & en.Text

                    With en
                        For Each sFile In System.IO.Directory.GetFiles(sPath1, "*.xml")
                            Dim n1 As TreeNode
                            n1 = en.Nodes.Add(Path.GetFileNameWithoutExtension(sFile))
                            n1.Tag = "xmlIEFav"
                            Select Case Path.GetExtension(sFile)
                                Case ".xml"
                                    n1.SelectedImageIndex = 10
                                    n1.ImageIndex = 10
                            End Select
                            n1.ToolTipText = sFile
                            n1 = Nothing
                        Next
                    End With

                ' Lists .url files from the named subfolder of the system Favorites folder.
                ' ToLower makes the extension check case-insensitive, unlike the cases above.
                Case FileManagerTreeView.ieFavFile
                    Dim sPath1 As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Favorites) & "\" & en.Text
                    With en
                        For Each sFile In System.IO.Directory.GetFiles(sPath1, "*.url")
                            Dim n1 As TreeNode
                            n1 = en.Nodes.Add(Path.GetFileNameWithoutExtension(sFile))
                            ' These nodes get the same tag as the XML entries of the isNull case.
                            n1.Tag = "xmlIEFav"
                            Select Case Path.GetExtension(sFile).ToLower
                                Case ".url"
                                    n1.SelectedImageIndex = 10
                                    n1.ImageIndex = 10
                            End Select
                            n1.ToolTipText = sFile
                            n1 = Nothing
                        Next
                    End With
                ' Any other mode adds nothing.
                Case Else
            End Select
        Catch ex As Exception
            ' sPath is appended to show which path failed. Nodes added before the failure stay in
            ' the tree.
            ShowMessage(ex.Message & vbCrLf & sPath, "File Manager File Listing")
        End Try
    End Sub

    ''' <summary>
    ''' Fills a root node for one tree mode. It lists folders itself and, where files exist, passes
    ''' the folder to addfile.
    ''' </summary>
    Public Sub addfolder(ByVal t As FileManagerTreeView, ByVal en As TreeNode)

        Dim MyDocumentPath As String
        Dim File As String
        Dim Files As String()
        Dim sPath As String

        Try
            Select Case t
                Case FileManagerTreeView.MyDocument
                    ' Personal is the user's documents folder.
                    MyDocumentPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
                    Files = System.IO.Directory.GetDirectories(MyDocumentPath)
                    For Each File In Files
                        Dim n As TreeNode
                        n = en.Nodes.Add(Path.GetFileName(File))
                        n.ToolTipText = File
                        n.Tag = "folder"
                        n = Nothing
                    Next

                    ' This checks for any file at all, not only those matching addfile's filter,
                    ' so addfile may still add nothing.
                    If System.IO.Directory.GetFiles(MyDocumentPath).Length > 0 Then
                        ' GotSubFolder is False because the folders were already added just above,
                        ' which keeps them from being added twice.
                        addfile(FileManagerTreeView.MyFiles, en, False, MyDocumentPath)
                    End If

                Case FileManagerTreeView.RecentFile

                    ' Entries without an extension are skipped. Each kept entry becomes one node
                    ' through addfile's recent-file case.
                    For Each File In RecentFileDocumentArray
                        If System.IO.Path.HasExtension(File) Then
                            addfile(FileManagerTreeView.MyRecentFile, en, False, File.Trim)
                        End If
                    Next

                Case FileManagerTreeView.Computer
                    ' On Cancel nothing changes, not even the node's text.
                    If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        sPath = FolderBrowserDialog1.SelectedPath
                        ' The root node is renamed once a folder has been chosen.
                        en.Text = "browse for folder"

                        For Each File In System.IO.Directory.GetDirectories(sPath)
                            Dim n As TreeNode
                            n = en.Nodes.Add(Path.GetFileName(File))
                            n.ToolTipText = File
                            n.Tag = "folder"
                            n = Nothing
                        Next

                        If System.IO.Directory.GetFiles(sPath).Length > 0 Then
                            addfile(FileManagerTreeView.MyFiles, en, False, sPath)
                        End If

                    End If

                Case FileManagerTreeView.Desktop

                    ' Same folders-then-files listing as the documents case, but rooted at the
                    ' desktop directory.
                    sPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)

                    For Each File In System.IO.Directory.GetDirectories(sPath)
                        Dim n As TreeNode
                        n = en.Nodes.Add(Path.GetFileName(File))
                        n.ToolTipText = File
                        n.Tag = "folder"
                        n = Nothing
                    Next

                    If System.IO.Directory.GetFiles(sPath).Length > 0 Then
                        addfile(FileManagerTreeView.MyFiles, en, False, sPath)
                    End If

                Case FileManagerTreeView.BookmarkTOC
                    Dim sPath1 As String = BookmarkPath
                    ' Only the bookmark subfolders are listed here. Their XML files are added
                    ' later by addfile's Bookmark case, keyed by the node text.
                    For Each File In System.IO.Directory.GetDirectories(sPath1)
                        Dim n As TreeNode
                        n = en.Nodes.Add(Path.GetFileName(File))
                        n.ToolTipText = File
                        n.Tag = "BookmarkFile"
                        n = Nothing
                    Next
                Case FileManagerTreeView.isNull
                    Dim sPath1 As String = IEFavPath
                    ' Lists the subfolders of IEFavPath. They get the same "ieFavFile" tag as the
                    ' folders of the ieFavTOC case below.
                    For Each File In System.IO.Directory.GetDirectories(sPath1)
                        Dim n As TreeNode
                        n = en.Nodes.Add(Path.GetFileName(File))
                        n.ToolTipText = File
                        n.Tag = "ieFavFile"
                        n = Nothing
                    Next

                Case FileManagerTreeView.ieFavTOC
                    Dim sPath1 As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Favorites)
                    ' Subfolders of the system Favorites folder come first, then the .url files
                    ' lying directly in it.
                    For Each File In System.IO.Directory.GetDirectories(sPath1)
                        Dim n As TreeNode
                        n = en.Nodes.Add(Path.GetFileName(File))
                        n.ToolTipText = File
                        n.Tag = "ieFavFile"
                        n = Nothing
                    Next

                    With en
                        ' Only top-level shortcuts are added here; those inside subfolders come
                        ' from addfile's ieFavFile case.
                        For Each sFile In System.IO.Directory.GetFiles(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Favorites), "*.url")
                            Dim n1 As TreeNode
                            n1 = en.Nodes.Add(Path.GetFileNameWithoutExtension(sFile))
                            n1.Tag = "xmlIEFav"
                            Select Case Path.GetExtension(sFile).ToLower
                                Case ".url"
                                    n1.SelectedImageIndex = 10
                                    n1.ImageIndex = 10
                            End Select
                            n1.ToolTipText = sFile
                            n1 = Nothing
                        Next
                    End With
            End Select
        Catch ex As Exception
            ' Nodes added before a failure stay in the tree, so a partly filled list can remain
            ' after the message.
            ShowMessage(ex.Message, "File Manager Listing")
        End Try
    End Sub
#End Region

End Class
