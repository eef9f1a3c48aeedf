' Handles the folder-manager tree view and the related menu and toolbar actions on the main form.
' Selecting a tree node branches on the node's Tag string. Depending on the tag, it fills in child
' nodes, opens a document, opens a saved bookmark or favorite, or deletes a dated record folder.
' Bookmarks are saved two ways: a text file per document base name under the startup folder, which
' Resume reads back, and an XML DataSet with schema under a per-day folder below BookmarkPath,
' which BookmarkReader reads back. Favorites are likewise saved as .url shortcut files or as XML
' records under IEFavPath, and a tree node's ToolTipText carries the path of the record to open.
Imports System.IO

Partial Public Class Form1
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Dispatches on e.Node.Tag. A node whose Tag matches no case only gets expanded and scrolled
   ''' into view. Any exception from the branch is shown through ShowMessage, and the
   ''' Expand/EnsureVisible steps are then skipped.
   ''' </summary>
   Private Sub TreeView1FolderManager_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1FolderManager.AfterSelect
      Try
         ' Children are dropped before every dispatch, so each selection rebuilds the list from
         ' disk rather than appending duplicates. Leaf tags such as "files" simply stay empty.
         e.Node.Nodes.Clear()

         Select Case e.Node.Tag
            Case "RecentFiles"
               addfolder(FileManagerTreeView.RecentFile, e.Node)
               e.Node.SelectedImageIndex = 16
            Case "MyDocument"
               addfolder(FileManagerTreeView.MyDocument, e.Node)
               e.Node.SelectedImageIndex = 7

            Case "Computer"
               addfolder(FileManagerTreeView.Computer, e.Node)
               e.Node.SelectedImageIndex = 8
               ' Clearing the selection lets a later click on this same node raise AfterSelect
               ' again, to browse for another folder.
               TreeView1FolderManager.SelectedNode = Nothing

            ' Plain folder nodes list their files with the third argument True, whereas the
            ' bookmark and favorite file levels below pass False.
            Case "folder"
               addfile(FileManagerTreeView.MyFiles, e.Node, True, "")

            ' For a "files" leaf the ToolTipText holds the document's full path, which is opened
            ' into a tab.
            Case "files"
               OpenTheFileToTabPage(e.Node.ToolTipText, False)

            Case "Desktop"
               addfolder(FileManagerTreeView.Desktop, e.Node)
               e.Node.SelectedImageIndex = 14

            ' Bookmarks nest three deep. "Bookmark" lists the per-day folders, "BookmarkFile"
            ' lists one day's records, and an "xmlbookmark" leaf opens one record.
            Case "Bookmark"
               addfolder(FileManagerTreeView.BookmarkTOC, e.Node)
               e.Node.SelectedImageIndex = 20
            Case "BookmarkFile"
               addfile(FileManagerTreeView.Bookmark, e.Node, False, "")
               e.Node.SelectedImageIndex = 16

            Case "xmlbookmark"
               BookmarkReader(e.Node)

            ' A "ClearBookmark" node sits under a per-day folder node, and the folder is what gets
            ' deleted.
            Case "ClearBookmark"
               ClearBookmark(e.Node)
               e.Node.SelectedImageIndex = 23

            ' Favorites mirror the bookmark layout: "IEFav", "ieFavFile", the "xmlIEFav" leaf and
            ' "ClearFavorites".
            Case "IEFav"
               addfolder(FileManagerTreeView.ieFavTOC, e.Node)
               e.Node.SelectedImageIndex = 0
            Case "ieFavFile"
               addfile(FileManagerTreeView.ieFavFile, e.Node, False, "")

            Case "xmlIEFav"
               ReadIEFav(e.Node)

            Case "ClearFavorites"
               ClearIEFav(e.Node)
               e.Node.SelectedImageIndex = 0

         End Select
         ' Runs for matched and unmatched tags alike. After a clear, e.Node may already have been
         ' detached along with its parent.
         e.Node.Expand()
         e.Node.EnsureVisible()

      Catch ex As Exception
         ShowMessage(ex.Message, "folder manager")
      End Try

      Try

      Catch ex As Exception

      End Try
   End Sub


   ''' <summary>
   ''' The parent node's Text is taken as the name of a per-day folder under BookmarkPath, which
   ''' BookmarkCreate names from year, month and day. A Yes answer deletes that folder recursively,
   ''' removing every bookmark saved that day, and drops the parent node from the tree. If the
   ''' folder no longer exists, nothing happens and no message is shown. Exceptions are swallowed
   ''' silently.
   ''' </summary>
   Sub ClearBookmark(ByVal en As TreeNode)
      Try
         Dim msg As String
         msg = "Bookmark Date Of : " & en.Parent.Text & vbNewLine & vbNewLine
         msg = msg & "Clear this bookmark Click YES."
         Dim response As MsgBoxResult = MsgBox(msg, MsgBoxStyle.YesNo, "Clear Bookmark")

         If response = vbYes Then
            If Directory.Exists(BookmarkPath & "\" & en.Parent.Text) Then
               Directory.Delete(BookmarkPath & "\" & en.Parent.Text, True)
               en.Parent.Remove()
            End If
         Else
            ' Clearing the selection on No lets the same node be clicked again later.
            TreeView1FolderManager.SelectedNode = Nothing
         End If

      Catch ex As Exception

      End Try
   End Sub

   Private Sub TreeView1FolderManager_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1FolderManager.BeforeSelect
      Try

      Catch ex As Exception

      End Try
   End Sub

   Private Sub TreeView1FolderManager_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1FolderManager.BeforeExpand
      Try

      Catch ex As Exception
         ShowMessage(ex.Message, "folder manager")
      End Try
   End Sub


   Private Sub TreeView1FolderManager_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1FolderManager.MouseMove
      Try
         Dim nodeAtMousePosition As TreeNode = TreeView1FolderManager.GetNodeAt(e.X, e.Y)
         If nodeAtMousePosition IsNot Nothing Then

         End If
      Catch
      End Try
   End Sub

   ''' <summary>
   ''' RichTextBox has no direct image-insert call, so the bitmap goes through the clipboard and
   ''' Paste puts it at the caret, replacing any selection. The user's clipboard contents are
   ''' overwritten. On a web tab, the cast of Controls(0) to RichTextBox throws and the message is
   ''' shown.
   ''' </summary>
   Private Sub InsertPictureToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InsertPictureToolStripMenuItem.Click
      Try
         ' With no tab selected, SelectedIndex is -1, the lookup throws, and the Catch reports it.
         Dim PageTabPage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
         Dim rtb As RichTextBox = PageTabPage.Controls(0)
         If OpenFileDialog2.ShowDialog = DialogResult.OK Then
            Dim img As New Bitmap(OpenFileDialog2.FileName)
            My.Computer.Clipboard.SetImage(img)
            rtb.Paste()
         End If
      Catch ex As Exception
         ShowMessage(ex.Message, "")
      End Try
   End Sub

   Private Sub QuickSaveToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QuickSaveToolStripMenuItem.Click
      SaveRtfTxtFile()
   End Sub

   Private Sub OpenTextFilesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpenTextFilesToolStripMenuItem.Click
      Try
         Dim openFileDialog1 As New OpenFileDialog()

         With openFileDialog1
            ' FilterIndex is left at its default, so the RichText filter is the one shown first.
            .Filter = "RichText|*.rtf|Text File|*.txt"
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
         End With

         If openFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim txtdoc As String = openFileDialog1.FileName
            OpenTheFileToTabPage(txtdoc, False)
         End If
      Catch ex As Exception

      End Try
   End Sub

   ''' <summary>
   ''' Stores the caret offset for the saved document named in TextBox1sPath. Both branches take
   ''' SelectionStart, so the start of any selection is recorded. The text file is overwritten on
   ''' each call, keeping only the latest position, and BookmarkCreate then also writes the dated
   ''' XML record.
   ''' </summary>
   Private Sub AddBookmarkToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddBookmarkToolStripMenuItem.Click
      Try
         Dim PageTabPage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
         Dim rtb As RichTextBox = PageTabPage.Controls(0)
         Dim selectionID As Integer = 0
         If rtb.SelectedText.Length > 0 Then
            selectionID = rtb.SelectionStart
         Else
            selectionID = rtb.SelectionStart
         End If

         Dim fullpath As String = TextBox1sPath.Text
         ' An unsaved document has no existing path, so no bookmark is written.
         If Not File.Exists(fullpath) Then
            MsgBox("Sorry, Please save the RichText document then you can add bookmark.", MsgBoxStyle.Information)
            Return
         End If

         Dim filename = System.IO.Path.GetFileNameWithoutExtension(fullpath)
         ' Stripping these characters keeps the base name usable as a folder name.
         ' ResumeToolStripMenuItem_Click must derive it in exactly the same way to find the file
         ' again.
         For Each c As Char In Path.GetInvalidFileNameChars()
            filename = filename.Replace(c, "")
         Next

         For Each c As Char In Path.GetInvalidPathChars()
            filename = filename.Replace(c, "")
         Next

         ' The folder is keyed only by the base file name, so "a\notes.rtf" and "b\notes.txt"
         ' share one bookmark folder and overwrite each other's position; resume takes it only
         ' for the file it names.
         Dim dir As String = (Application.StartupPath) & "\rtfbookmark\" & filename
         If Not Directory.Exists(dir) Then
            Directory.CreateDirectory(dir)
         End If

         dir = dir & "\bookmark.txt"

         ' Opening with append False replaces the previous bookmark. For example, caret 120 in
         ' a\notes.rtf leaves the two lines "file=a\notes.rtf" and "bookmarkid=120".
         Dim writer As New System.IO.StreamWriter(dir, False)

         writer.WriteLine("file=" & fullpath)
         writer.WriteLine("bookmarkid=" & selectionID)

         writer.Flush()
         writer.Close()
         ' Runs only if the text file was written, because an exception above jumps straight to
         ' the Catch.
         BookmarkCreate()

      Catch ex As Exception
         ShowMessage(ex.Message, "Bookmark")
      End Try
   End Sub

   ''' <summary>
   ''' Reads back the position saved by AddBookmarkToolStripMenuItem_Click for the document in
   ''' TextBox1sPath. If no bookmark.txt exists, opening the reader throws and the empty Catch
   ''' swallows it, so nothing visible happens.
   ''' </summary>
   Private Sub ResumeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResumeToolStripMenuItem.Click
      Try
         Dim PageTabPage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
         Dim rtb As RichTextBox = PageTabPage.Controls(0)

         Dim fullpath As String = TextBox1sPath.Text
         If Not File.Exists(fullpath) Then
            MsgBox("Sorry, Please save the RichText document then you can add bookmark.", MsgBoxStyle.Information)
            Return
         End If

         Dim filename = System.IO.Path.GetFileNameWithoutExtension(fullpath)
         For Each c As Char In Path.GetInvalidFileNameChars()
            filename = filename.Replace(c, "")
         Next

         For Each c As Char In Path.GetInvalidPathChars()
            filename = filename.Replace(c, "")
         Next

         Dim dir As String = (Application.StartupPath) & "\rtfbookmark\" & filename
         If Not Directory.Exists(dir) Then
            Directory.CreateDirectory(dir)
         End If

         dir = dir & "\bookmark.txt"

         Dim reader As New System.IO.StreamReader(dir)
         Dim selectionID As Integer = 0
         Dim markedfile As String = ""
         ' Every line is scanned and a later duplicate key wins. Substring(5) drops the five
         ' characters of "file=". A non-numeric bookmarkid makes CInt throw, which ends the resume
         ' silently.
         Do While reader.Peek >= 0
            Dim line = reader.ReadLine()
            If line.StartsWith("file=") Then markedfile = line.Substring(5)

            If line.StartsWith("bookmarkid=") Then
               selectionID = CInt(line.Replace("bookmarkid=", "").Trim)
            End If
         Loop
         reader.Close()
         ' A document of the same name in another folder shares the bookmark file; its
         ' position is not taken.
         If Not String.Equals(markedfile, fullpath, StringComparison.OrdinalIgnoreCase) Then Return

         rtb.SelectionStart = selectionID
         ' Highlights five characters from the saved offset so the spot stands out. For example,
         ' offset 120 selects characters 120 through 124.
         rtb.SelectionLength = 5

      Catch ex As Exception

      End Try
   End Sub

   ''' <summary>
   ''' Builds a one-row DataSet named RtfBookmark with a table named after the tab's file name,
   ''' holding the file name, caret offset and full path as strings. It writes this with its schema
   ''' to BookmarkPath\&lt;year month day&gt;\&lt;name&gt;.xml. Bookmarking the same document twice
   ''' on one day overwrites that day's record, while another day adds a new one.
   ''' </summary>
   Sub BookmarkCreate()
      Try
         Dim selectionID As Integer = 0
         Dim PageTabPage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
         Dim rtb As RichTextBox = PageTabPage.Controls(0)
         If rtb.SelectedText.Length > 0 Then
            selectionID = rtb.SelectionStart
         Else
            selectionID = rtb.SelectionStart
         End If

         ' Path.GetFileName keeps only the last segment of the tab text, and that segment becomes
         ' both the table name and the XML file name.
         Dim rtfFileName As String = Path.GetFileName(PageTabPage.Text)

         Dim dataSet As DataSet = New DataSet("RtfBookmark")
         Dim dataTable As DataTable = New DataTable(rtfFileName)
         Dim dataColumn As DataColumn

         dataColumn = dataTable.Columns.Add("RtfFileName", Type.GetType("System.String"))
         dataColumn.AllowDBNull = False
         dataColumn = dataTable.Columns.Add("RtfBookmarkState", Type.GetType("System.String"))
         dataColumn.AllowDBNull = False
         dataColumn = dataTable.Columns.Add("RtfPath", Type.GetType("System.String"))
         dataColumn.AllowDBNull = False

         Dim dRow As DataRow = dataTable.NewRow()
         dRow.Item("RtfFileName") = rtfFileName
         dRow.Item("RtfBookmarkState") = selectionID
         ' The tab's ToolTipText is stored as the path that BookmarkReader later checks and opens.
         dRow.Item("RtfPath") = PageTabPage.ToolTipText
         dataTable.Rows.Add(dRow)
         dataSet.Tables.Add(dataTable)

         ' Month and day are not zero-padded, so month 3 and day 7 give the folder suffix "3 7".
         ' ClearBookmark deletes by this same folder name.
         Dim filepath As String = BookmarkPath & "\" & Now.Date.Year & " " & Now.Month & " " & Now.Day
         If Not Directory.Exists(filepath) Then
            Directory.CreateDirectory(filepath)
         End If

         Dim filename As String = filepath & "\" & rtfFileName & ".xml"
         Dim objStream As StreamWriter = New StreamWriter(filename)
         ' WriteSchema embeds the column definitions so that BookmarkReader's ReadSchema call
         ' rebuilds the same table.
         dataSet.WriteXml(objStream, XmlWriteMode.WriteSchema)
         objStream.Close()
      Catch ex As Exception
         ShowMessage(ex.Message, "Bookmark")
      End Try
   End Sub

   ''' <summary>
   ''' The node's ToolTipText holds the XML record's path, and only the first row of the first table
   ''' is used. Any failure while parsing or reading columns ends in one generic message.
   ''' </summary>
   Sub BookmarkReader(ByVal en As TreeNode)
      Try

         Dim dataSet As DataSet = New DataSet()
         Dim filename As String = en.ToolTipText
         If Not File.Exists(filename) Then
            Dim msg As String = "Record not found" & vbNewLine
            msg = msg & en.Text
            ShowMessage(msg, "Bookmark")
            Return
         End If

         dataSet.ReadXml(filename, XmlReadMode.ReadSchema)
         Dim dataTable As DataTable = dataSet.Tables(0)

         Dim rtfFileName = dataTable.Rows(0).Item("RtfFileName").ToString
         Dim BookmarkState = dataTable.Rows(0).Item("RtfBookmarkState").ToString
         Dim RtfPath = dataTable.Rows(0).Item("RtfPath").ToString

         If Not IO.File.Exists(RtfPath) Then
            Dim msg As String = "File not found" & vbNewLine
            msg = msg & RtfPath
            ShowMessage(msg, "bookmark - open document")
            Return
         End If

         ' The offset is put in the shared field before the document is opened, so it is already
         ' in place when OpenTheFileToTabPage runs.
         selectTheTextFromBookmark = BookmarkState
         OpenTheFileToTabPage(RtfPath, False)

      Catch ex As Exception
         ShowMessage("Bookmark not link to any text file", "Bookmark")
      End Try
   End Sub

   ''' <summary>
   ''' Enter in the address box acts like clicking the navigate button.
   ''' </summary>
   Private Sub TextBox1sPath_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox1sPath.KeyDown
      Try
         If e.KeyCode = Keys.Enter Then
            ToolStripButton26.PerformClick()
         End If

      Catch ex As Exception

      End Try
   End Sub

   ''' <summary>
   ''' Copies clipboard text into the address box, but only when the selected tab is tagged "web".
   ''' </summary>
   Private Sub ToolStripButton25_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton25.Click
      Try

         Dim PageTabPage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
         Select Case PageTabPage.Tag
            Case "web"
               TextBox1sPath.Text = My.Computer.Clipboard.GetText
         End Select

      Catch ex As Exception

      End Try
   End Sub

   ''' <summary>
   ''' Navigates the web tab's browser to the address box text. Other tab kinds are ignored, and
   ''' navigation errors are swallowed.
   ''' </summary>
   Private Sub ToolStripButton26_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton26.Click
      Try
         Dim PageTabPage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
         Select Case PageTabPage.Tag
            Case "web"
               Dim web As WebBrowser = PageTabPage.Controls(0)
               web.Navigate(TextBox1sPath.Text)
         End Select

      Catch ex As Exception

      End Try
   End Sub
   Private Sub TextBox1sPath_click(sender As System.Object, e As System.EventArgs) Handles TextBox1sPath.Click
      Try
      Catch ex As Exception

      End Try
   End Sub

   ''' <summary>
   ''' Returns the clipboard text, or an empty string when reading the clipboard throws.
   ''' </summary>
   Public Function GetTextDataFromClipboard() As String
      Dim ClipdataString As String = ""
      Try
         ClipdataString = My.Computer.Clipboard.GetText
      Catch ex As Exception

      End Try
      Return ClipdataString
   End Function

   ''' <summary>
   ''' Saves the current web page as a .url shortcut in a subfolder of the user's Favorites folder.
   ''' The file name is the page title with invalid file-name characters removed, and an existing
   ''' shortcut of the same name is overwritten.
   ''' </summary>
   Sub CreateIEFav()
      Try
         Dim PageTabPage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
         Select Case PageTabPage.Tag
            Case "web"
               Dim url As String = Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
               url = url & "\TxtReaderXpress"
               If Not Directory.Exists(url) Then
                  Directory.CreateDirectory(url)
               End If

               Dim fileName As String = ""
               Dim webp As WebBrowser = PageTabPage.Controls(0)
               fileName = webp.DocumentTitle
               Dim invalidFileNameChars() As Char = System.IO.Path.GetInvalidFileNameChars

               If invalidFileNameChars.Length > 0 Then
                  For Each c As Char In invalidFileNameChars
                     fileName = fileName.Replace(c, "")
                  Next
               End If

               url = url & "\" & fileName & ".url"

               '[InternetShortcut]
               'URL=www.apple.com
               Dim doc As StreamWriter = New StreamWriter(url, False, System.Text.Encoding.Unicode)
               doc.WriteLine("[InternetShortcut]")
               doc.WriteLine("URL=" & webp.Url.ToString)
               doc.Close()
               MsgBox(fileName, MsgBoxStyle.Information, "Succeeded added into TxtReaderXpress Favorites List")
         End Select
      Catch ex As Exception
         MsgBox(ex.Message)
      End Try
   End Sub

   ''' <summary>
   ''' The XML counterpart of CreateIEFav. It stores the tab title, the address box text and the
   ''' current date as string columns under IEFavPath\&lt;year month day&gt;\&lt;title&gt;.xml, with
   ''' schema, so ReadIEFav2 can read it back.
   ''' </summary>
   Sub CreateIEFav2()
      Try
         Dim PageTabPage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
         Select Case PageTabPage.Tag
            Case "web"
               Dim tabTitle As String = PageTabPage.Text

               Dim dataSet As DataSet = New DataSet("ieFav")
               Dim dataTable As DataTable = New DataTable(tabTitle)
               Dim dataColumn As DataColumn

               dataColumn = dataTable.Columns.Add("ieFileName", Type.GetType("System.String"))
               dataColumn.AllowDBNull = False
               dataColumn = dataTable.Columns.Add("ieUrl", Type.GetType("System.String"))
               dataColumn.AllowDBNull = False
               dataColumn = dataTable.Columns.Add("ieDate", Type.GetType("System.String"))
               dataColumn.AllowDBNull = False

               Dim dRow As DataRow = dataTable.NewRow()
               dRow.Item("ieFileName") = tabTitle.Trim
               dRow.Item("ieUrl") = TextBox1sPath.Text
               dRow.Item("ieDate") = Now.Date
               dataTable.Rows.Add(dRow)
               dataSet.Tables.Add(dataTable)

               Dim filepath As String = IEFavPath & "\" & Now.Date.Year & " " & Now.Month & " " & Now.Day
               If Not Directory.Exists(filepath) Then
                  Directory.CreateDirectory(filepath)
               End If

               Dim filename As String = filepath & "\" & tabTitle & ".xml"
               Dim objStream As StreamWriter = New StreamWriter(filename)
               dataSet.WriteXml(objStream, XmlWriteMode.WriteSchema)
               objStream.Close()
               ShowMessage(tabTitle, "Succeeded")
         End Select
      Catch ex As Exception
         ShowMessage(ex.Message, "error")
      End Try
   End Sub

   ''' <summary>
   ''' Scans the .url file for its first "URL=" line and opens that address in a new web tab. If no
   ''' such line is found, the page is "About:blank", or the last line read if the file is not
   ''' empty.
   ''' </summary>
   Sub ReadIEFav(ByVal en As TreeNode)
      Try
         Dim filepath As String = en.ToolTipText
         If Not File.Exists(filepath) Then
            Dim msg As String = "Record not found" & vbNewLine
            msg = msg & en.Text
            ShowMessage(msg, "Internet Favorites")
            Return
         End If

         Dim address As String = "About:blank"
         Dim rd As StreamReader = New StreamReader(en.ToolTipText)
         Do While rd.Peek() >= 0
            '[InternetShortcut]
            'URL=https://www.google.com.my/
            address = rd.ReadLine()
            If address.StartsWith("URL=") Then
               address = address.Replace("URL=", "").Trim
               Exit Do
            End If
         Loop
         rd.Close()

         createTabpage(TabPageCtrlRichWebPaf.webpage, address, False)
      Catch ex As Exception
         ShowMessage(ex.Message, "error")
      End Try
   End Sub

   ''' <summary>
   ''' Reads the first row of an XML favorite written by CreateIEFav2 and opens its ieUrl in a new
   ''' web tab. Any parsing error shows a generic message.
   ''' </summary>
   Sub ReadIEFav2(ByVal en As TreeNode)
      Try

         Dim dataSet As New DataSet()
         Dim filepath As String = en.ToolTipText
         If Not File.Exists(filepath) Then
            Dim msg As String = "Record not found" & vbNewLine
            msg = msg & en.Text
            ShowMessage(msg, "Internet Favorites")
            Return
         End If

         dataSet.ReadXml(filepath, XmlReadMode.ReadSchema)
         Dim dataTable As DataTable = dataSet.Tables(0)

         Dim ieFileName = dataTable.Rows(0).Item("ieFileName").ToString
         Dim ieUrl = dataTable.Rows(0).Item("ieUrl").ToString
         Dim ieDate = dataTable.Rows(0).Item("ieDate").ToString

         createTabpage(TabPageCtrlRichWebPaf.webpage, ieUrl, False)
      Catch ex As Exception
         ShowMessage("Error in Favorites link", "Favorites")
      End Try
   End Sub

   ''' <summary>
   ''' Same flow as ClearBookmark, but it deletes the per-day favorites folder under IEFavPath named
   ''' by the parent node.
   ''' </summary>
   Sub ClearIEFav(ByVal en As TreeNode)
      Try
         Dim msg As String
         msg = "Favorites Title : " & en.Parent.Text & vbNewLine & vbNewLine
         msg = msg & "Clear this Favorites Click YES."
         Dim response As MsgBoxResult = MsgBox(msg, MsgBoxStyle.YesNo, "Clear Favorites")

         If response = vbYes Then
            If Directory.Exists(IEFavPath & "\" & en.Parent.Text) Then
               Directory.Delete(IEFavPath & "\" & en.Parent.Text, True)
               en.Parent.Remove()
            End If
         Else
            TreeView1FolderManager.SelectedNode = Nothing
         End If

      Catch ex As Exception

      End Try
   End Sub

   Sub CreateEnglishDictionary()
      Try
         ' Replaces the shared list with a new empty one.
         englishDictionary = New ArrayList

      Catch ex As Exception

      End Try
   End Sub

   ''' <summary>
   ''' Reads "code&gt;display name" lines from a text file in the startup folder using the system's
   ''' default ANSI encoding. Lines without "&gt;" are skipped. Each accepted line adds its code to
   ''' GoogleDictionaryLang and its name to the combo box at the same position, so the combo's
   ''' SelectedIndex also indexes the code list.
   ''' </summary>
   Sub listAllGoogleDictionaryLang()
      Try
         GoogleDictionaryLang = New ArrayList

         Dim doc As String = Application.StartupPath & "\google dictionary lang.txt"
         Dim reader As New System.IO.StreamReader(doc, System.Text.Encoding.Default)
         Do While reader.Peek >= 0
            Dim line = reader.ReadLine()
            Dim textline() As String = line.Split(">"c)
            If textline.Length > 1 Then
               GoogleDictionaryLang.Add(textline(0).Trim)
               ToolStripComboBox2GoogleDictionaryLang.Items.Add(textline(1).Trim)
            End If
         Loop
         reader.Close()
      Catch ex As Exception

      End Try

      ' Kept separate so that the first entry is still selected after a failed or partial read,
      ' whenever any item was loaded.
      Try
         If ToolStripComboBox2GoogleDictionaryLang.Items.Count > 0 Then
            ToolStripComboBox2GoogleDictionaryLang.SelectedIndex = 0
         End If
      Catch ex As Exception

      End Try
   End Sub

End Class
