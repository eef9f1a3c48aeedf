' Sets up the main window at startup and manages the eBook learning-resource collections, along
' with update checking and text-encoding choice. Each resource is a folder under the application's
' eBook directory that holds a data.xml file. Selecting a resource in the combo reads that file
' into the shared dsEbook DataSet and turns each link table into a control in the eBook panel. The
' add, delete, create, rename and remove handlers change dsEbook or the folders and then write
' data.xml back, so they need a resource to be selected and loaded first. The encoding list built
' at load keeps combo items and code pages at matching indexes, and the encoding lookup relies on
' that.
Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Threading
Imports System.Web
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.ComponentModel
Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. It sets paths under the startup folder and the user's
    ''' Documents folder, lays out panels, fills lists and combos, and creates missing folders. It
    ''' then adjusts menus for the OS version and the process bitness. Each group sits in its own
    ''' Try, so a failure in one group still lets later groups run. Inside the large group, a
    ''' failure skips only the rest of that group.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' KeyPreview lets the form handle key presses before the focused control receives them.
        Me.KeyPreview = True
        BookmarkPath = Application.StartupPath & "\bookmark"
        IEFavPath = Application.StartupPath & "\iefav"
        LogPath = Application.StartupPath & "\log"
        eDictionaries = Application.StartupPath & "\eDictionaries"
        MyDocumentPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) & "\TxtReaderXpress"
        MyDocumentPathEbook = MyDocumentPath & "\eBook"
        TabControl2.Visible = False
        Try
            Splitter4.Width = 1
            Splitter3.Width = 1
        Catch ex As Exception
        End Try
        Panel1Top.Height = 83
        Try
            ' The empty Then branch lets administrators fall through; other users see the message
            ' and the form is closed.
            If My.User.IsInRole(ApplicationServices.BuiltInRole.Administrator) Then
            Else
                MsgBox("Sorry. TxtReaderXpress require Administrator Privileges to run correctly", MsgBoxStyle.OkOnly, "Privileges - TxtReaderXpress Closing")
                Me.Close()
            End If
        Catch exp As Exception
            'Error
        End Try
        Try
            RecentFileDocumentArray = New ArrayList
        Catch exp As Exception

        End Try
        Try
            Me.Size = New System.Drawing.Size(950, 650)
        Catch ep As Exception

        End Try
        Try
            SwitchTooboxWebRich(TabPageCtrlRichWebPaf.nullpage)
            LoadInstallTTs()
            createTabpage(TabPageCtrlRichWebPaf.startpage, "", False)
            PlayToolStripMenuItem1.Enabled = True
            PauseToolStripMenuItem1.Enabled = False
            ResumeToolStripMenuItem7.Enabled = False
            StopToolStripMenuItem1.Enabled = False
            ListBox1EnglishWord.Dock = System.Windows.Forms.DockStyle.Fill
            ListBox1EnglishWord.BringToFront()
            ToolStripComboBox1.Visible = False
            Panel2Left.Width = 15
            Splitter3.Enabled = False
            ToolStripProgressBar1.Visible = False
            ' The translate bar starts in translate mode (from/to combos and its Tools menu); no
            ' control raises that handler, and Tools > Dictionary switches to dictionary mode.
            ToolStripMenuItem11_Click(Nothing, Nothing)
            If Directory.Exists(BookmarkPath) = False Then
                Directory.CreateDirectory(BookmarkPath)
            End If
            If Directory.Exists(IEFavPath) = False Then
                Directory.CreateDirectory(IEFavPath)
            End If
            showhideSentence()
            LoadVoiceNames()
            LoadEnglishWordList()
            GetSampleEncoding()
            listAllGoogleDictionaryLang()
            listAllGoogleTransCode()
            ComputeLocalizationDefault()
            LoadLocalizationXML()
            ToolStripComboBox2GoogleTransFrom.AutoSize = False
            ToolStripComboBox2GoogleTransFrom.Width = 120
            ToolStripComboBox2GoogleTransTo.AutoSize = False
            ToolStripComboBox2GoogleTransTo.Width = 120
            ToolStripDropDownButton11GoogleTranslate.Text = "Tools"
            If Directory.Exists(MyDocumentPath) = False Then
                Directory.CreateDirectory(MyDocumentPath)
            End If
            If Directory.Exists(MyDocumentPathEbook) = False Then
                Directory.CreateDirectory(MyDocumentPathEbook)
            End If
            Me.WindowState = FormWindowState.Maximized
            WpsDocumentsToolStripMenuItem.Visible = False
            ToolStripMenuItem6.Visible = False
        Catch exp1 As Exception
            'Error
        End Try
        Try
            ' The pop-up's dictionaries are the folders under eDictionaries; the first is chosen.
            autocompleteDictionaryEnglishDefaultDatabase = New ArrayList
            loaddefaultautocompleteDictionaryEnglishDefaultDatabase()
            ' GetDirectories returns full paths in no fixed order, so sorting keeps index 0
            ' stable. With no folders, setting SelectedIndex to 0 throws, and the Catch leaves the
            ' combo empty; a missing eDictionaries folder is handled the same way.
            Dim eDictionaryFolders As String() = Directory.GetDirectories(eDictionaries)
            Array.Sort(eDictionaryFolders)
            For Each folder As String In eDictionaryFolders
                ComboBox1AutocompleteDictionary.Items.Add(Path.GetFileName(folder))
            Next
            ComboBox1AutocompleteDictionary.SelectedIndex = 0
        Catch ex8 As Exception

        End Try
        ' OSVersion starts with the major version number. Major 5 hides the two newer TTS items,
        ' major 6 hides the older one, and any other major version leaves all three visible.
        If My.Computer.Info.OSVersion.StartsWith("5") Then
            ToolStripMenutTTS7Vista.Visible = False
            ToolStripMenuTTS64bit.Visible = False
        End If

        If My.Computer.Info.OSVersion.StartsWith("6") Then
            ToolStripMenuTTSXP.Visible = False
        End If

        LoadeBookFolder()
        Try
            ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one, so the title shows the
            ' process bitness.
            Select Case IntPtr.Size
                Case 4
                    Me.Text += " ( 32-bit )"
                Case 8
                    Me.Text += " ( 64-bit )"
            End Select
        Catch ex As Exception

        End Try
        flowlayoutrelocation()


    End Sub

    ''' <summary>
    ''' Lists each subfolder of the eBook folder as a resource name and selects the first. That
    ''' selection raises SelectedIndexChanged and loads the resource's links. With no subfolders
    ''' nothing is selected, and a missing eBook folder throws and is ignored.
    ''' </summary>
    Sub LoadeBookFolder()
        '==========================
        'For learning Resource
        '==========================
        Try
            Dim eBookPath As String = Application.StartupPath & "\eBook\"
            For Each item In Directory.GetDirectories(eBookPath)
                ToolStripComboBox2eBook.Items.Add(Path.GetFileName(item))
            Next
            If ToolStripComboBox2eBook.Items.Count > 0 Then
                ToolStripComboBox2eBook.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns the next link number: the stored TableCounter plus 2, turned back into a string. For
    ''' example, a new resource stores "1", so its first add yields "3" and a table named "p3". The
    ''' callers store that value as the new counter, so the following add yields "5". If the counter
    ''' table or its first row is missing, "1" is returned.
    ''' </summary>
    Function eBookID() As String
        Dim TableCounterID As String = "1"
        Try
            Dim tblname As DataTable = dsEbook.Tables("counter")
            TableCounterID = tblname.Rows(0).Item("TableCounter").ToString
            TableCounterID = CDbl(TableCounterID) + 2
        Catch ex As Exception

        End Try
        Return TableCounterID
    End Function
    ''' <summary>
    ''' Rebuilds the eBook panel for the resource chosen in the combo, reading its data.xml into
    ''' dsEbook.
    ''' </summary>
    Private Sub ToolStripComboBox2eBook_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox2eBook.SelectedIndexChanged
        Dim TableID As String
        Dim TableTitle As String
        Dim TableDescription As String
        Dim TableUrl As String
        '==========================
        'Clear Control
        '==========================
        Try
            ' Old link controls are removed before reading, so switching resources never mixes
            ' links from two files.
            If SplitContainer7eBook.Panel2.HasChildren = True Then
                SplitContainer7eBook.Panel2.Controls.Clear()
            End If
        Catch ex As Exception

        End Try
        '==========================
        'Load Resource
        '==========================
        Try
            Dim ItemLoad As String = ToolStripComboBox2eBook.Items(ToolStripComboBox2eBook.SelectedIndex).ToString
            Dim data_path As String = Application.StartupPath & "\eBook\" & ItemLoad & "\data.xml"

            ' A fresh DataSet replaces dsEbook, and the add and delete handlers later write it
            ' back to this same data.xml. Each table other than "counter" holds one link in its
            ' first row; a table without those columns throws and stops the loop.
            dsEbook = New DataSet("eBook")
            dsEbook.ReadXml(data_path)
            For Each tabl In dsEbook.Tables
                TableID = tabl.TableName.ToString
                If TableID <> "counter" Then
                    TableTitle = tabl.Rows(0).Item("LinkTitle").ToString
                    TableDescription = tabl.Rows(0).Item("LinkDescription").ToString
                    TableUrl = tabl.Rows(0).Item("LinkAddress").ToString
                    CreateEbookControl(TableID, TableTitle, TableDescription, TableUrl)
                End If
            Next


        Catch ex As Exception

        End Try

    End Sub
    Private Sub AddCurrentOpenDocumentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddCurrentOpenDocumentToolStripMenuItem.Click
        Try
            Dim EbookNewitem As eBookAddItemsForm
            Dim selTabpage As TabPage
            Dim currentFile As String
            ' TabControl1.Controls holds the tab pages in tab order, so SelectedIndex picks the
            ' current tab, whose text becomes the suggested title.
            selTabpage = TabControl1.Controls(TabControl1.SelectedIndex)
            currentFile = selTabpage.Text
            ' Characters that file names cannot contain are stripped from the tab text; for
            ' example, "a:b?.txt" becomes "ab.txt".
            Dim invalids() As Char = System.IO.Path.GetInvalidFileNameChars()
            If invalids.Length > 0 Then
                For Each InvalidChar As Char In invalids
                    currentFile = currentFile.Replace(InvalidChar, "")
                Next
            End If
            EbookNewitem = New eBookAddItemsForm
            EbookNewitem.SetLink = TextBox1sPath.Text
            EbookNewitem.SetTitle = currentFile
            If EbookNewitem.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim Title As String = EbookNewitem.GetTitle
                Dim Description As String = EbookNewitem.GetDescription
                Dim link As String = EbookNewitem.GetLink
                ' The next number is stored as the counter and a table named "p" plus that number
                ' is added. The whole DataSet is then written to the selected resource's data.xml,
                ' so the counter and the new table reach the file together before the control is
                ' shown.
                Dim newtableID As String = eBookID()
                dsEbook.Tables("counter").Rows(0).Item("TableCounter") = newtableID
                Dim linkTable As DataTable = Createebooktable("p" & newtableID, Title, Description, link)
                dsEbook.Tables.Add(linkTable)
                Dim ItemLoad As String = ToolStripComboBox2eBook.Items(ToolStripComboBox2eBook.SelectedIndex).ToString
                Dim data_path As String = Application.StartupPath & "\eBook\" & ItemLoad & "\data.xml"
                dsEbook.WriteXml(data_path)
                CreateEbookControl("p" & newtableID, Title, Description, link)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as adding the current document, but the dialog opens without a
    ''' suggested link or title.
    ''' </summary>
    Private Sub ToolStripMenuItem1eBookNewItem_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1eBookNewItem.Click
        Try
            Dim EbookNewitem As New eBookAddItemsForm
            If EbookNewitem.ShowDialog() = Windows.Forms.DialogResult.OK Then

                Dim Title As String = EbookNewitem.GetTitle
                Dim Description As String = EbookNewitem.GetDescription
                Dim link As String = EbookNewitem.GetLink
                Dim newtableID As String = eBookID()
                dsEbook.Tables("counter").Rows(0).Item("TableCounter") = newtableID
                Dim linkTable As DataTable = Createebooktable("p" & newtableID, Title, Description, link)
                dsEbook.Tables.Add(linkTable)
                Dim ItemLoad As String = ToolStripComboBox2eBook.Items(ToolStripComboBox2eBook.SelectedIndex).ToString
                Dim data_path As String = Application.StartupPath & "\eBook\" & ItemLoad & "\data.xml"
                dsEbook.WriteXml(data_path)
                CreateEbookControl("p" & newtableID, Title, Description, link)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds a one-row table with three string columns that do not allow nulls. The load and
    ''' delete code read these same column names back, so renaming a column here breaks both.
    ''' </summary>
    Public Function Createebooktable(ByVal tablename As String, ByVal LinkTitle As String, ByVal LinkDescription As String, ByVal LinkAddress As String) As DataTable

        Dim table As New DataTable(tablename)
        Try
            Dim temp As DataColumn = table.Columns.Add("LinkTitle", Type.GetType("System.String"))
            temp.AllowDBNull = False
            temp = table.Columns.Add("LinkDescription", Type.GetType("System.String"))
            temp.AllowDBNull = False
            temp = table.Columns.Add("LinkAddress", Type.GetType("System.String"))
            temp.AllowDBNull = False

            Dim dr As DataRow = table.NewRow()
            dr.Item("LinkTitle") = LinkTitle
            dr.Item("LinkDescription") = LinkDescription
            dr.Item("LinkAddress") = LinkAddress
            table.Rows.Add(dr)
        Catch ex As Exception

        End Try
        Return table
    End Function
    ''' <summary>
    ''' Builds the one-row "counter" table that holds the last link number handed out, stored as a
    ''' string.
    ''' </summary>
    Public Function CreateebookIDtable(ByVal tablename As String, ByVal TableCounter As String) As DataTable
        Dim table As New DataTable(tablename)
        Try
            Dim temp As DataColumn = table.Columns.Add("TableCounter", Type.GetType("System.String"))
            temp.AllowDBNull = False
            Dim dr As DataRow = table.NewRow()
            dr.Item("TableCounter") = TableCounter
            table.Rows.Add(dr)
        Catch ex As Exception

        End Try
        Return table

    End Function
    ''' <summary>
    ''' Removes the link table named IDs by copying every other table into a new DataSet, writing
    ''' that to the selected resource's data.xml, and then swapping it in as dsEbook. When only one
    ''' table is left, normally the counter, nothing happens. Errors are shown in a message box.
    ''' </summary>
    Public Sub eBookDeleteTable(ByVal IDs As String)

        Try
            If dsEbook.Tables.Count = 1 Then
                Exit Sub
            End If

            ' Tables are rebuilt from their first rows through the two factory methods, so only
            ' the first row and the known columns of each table carry over.
            Dim newBook As New DataSet("eBook")
            '==============================
            'delete 
            '==============================
            For Each tabl In dsEbook.Tables
                Dim TableID As String = tabl.tablename.tostring
                If TableID = IDs Then
                    'Delete this table
                Else
                    Dim TableName As String
                    Dim TableTitle As String
                    Dim TableDescription As String
                    Dim TableUrl As String
                    If TableID = "counter" Then
                        Dim IDTablename As String = tabl.TableName.ToString
                        Dim tableCountertext As String = tabl.Rows(0).Item("TableCounter").ToString
                        newBook.Tables.Add(CreateebookIDtable(IDTablename, tableCountertext))
                    Else
                        TableName = tabl.TableName.ToString
                        TableTitle = tabl.Rows(0).Item("LinkTitle").ToString
                        TableDescription = tabl.Rows(0).Item("LinkDescription").ToString
                        TableUrl = tabl.Rows(0).Item("LinkAddress").ToString
                        newBook.Tables.Add(Createebooktable(TableName, TableTitle, TableDescription, TableUrl))
                    End If
                End If
            Next
            Dim ItemLoad As String = ToolStripComboBox2eBook.Items(ToolStripComboBox2eBook.SelectedIndex).ToString
            Dim data_path As String = Application.StartupPath & "\eBook\" & ItemLoad & "\data.xml"
            newBook.WriteXml(data_path)
            dsEbook = newBook
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Adds one link control to the eBook panel. Stored values are URL-decoded only for display, so
    ''' "a%20b" shows as "a b", while data.xml keeps the value as stored.
    ''' </summary>
    Public Sub CreateEbookControl(ByVal TableID As String, ByVal TableTitle As String, ByVal TableDescription As String, ByVal TableUrl As String)
        Try
            Dim eBook As New eBookControl1
            With eBook
                .Parent = SplitContainer7eBook.Panel2
                .SetTableID = TableID
                .SetTitle = HttpUtility.UrlDecode(TableTitle)
                .SetDescription = HttpUtility.UrlDecode(TableDescription)
                .SetLink = HttpUtility.UrlDecode(TableUrl)

                .Dock = System.Windows.Forms.DockStyle.Top
            End With
            ' Opening a link goes to EbookLinkToTabpage, which opens the path in a tab page.
            AddHandler eBook.OpenLinkPath, AddressOf EbookLinkToTabpage
            ' The control raises DeleteTable with its own table ID, which matches the "p" names
            ' written by the add handlers.
            AddHandler eBook.DeleteTable, AddressOf eBookDeleteTable
            With SplitContainer7eBook.Panel2
                .Controls.Add(eBook)
                ' CreateControl creates the panel's handle and its children now, so the new
                ' control exists at once instead of on the next display.
                .CreateControl()
            End With
        Catch ex As Exception

        End Try
    End Sub
    Sub EbookLinkToTabpage(ByVal spath As String)
        Try
            OpenTheFileToTabPage(spath, False)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Creates a resource folder whose data.xml is seeded with counter "1" and one starter link
    ''' "p1", so the first later add gets "p3". InputBox returns an empty string on Cancel, so a
    ''' blank name does nothing, and an existing folder name shows a message instead. The new name
    ''' is added to the combo but not selected.
    ''' </summary>
    Private Sub ToolStripMenuItem1eBookNew_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1eBookNew.Click
        Try
            Dim newName As String
            Dim eBookPath As String = Application.StartupPath & "\eBook\"
            newName = InputBox("Enter the new Resource name")
            If newName.Trim.Length > 0 Then
                eBookPath += newName
                If Not Directory.Exists(eBookPath) Then
                    Directory.CreateDirectory(eBookPath)

                    Dim newBook As New DataSet("eBook")
                    Dim counterTable = CreateebookIDtable("counter", "1")
                    newBook.Tables.Add(counterTable)

                    Dim linkTable = Createebooktable("p1", "TxtReaderXpress", "TxtReaderXpress software can convert any text to audio.", "http://www.vendor.example")
                    newBook.Tables.Add(linkTable)
                    newBook.WriteXml(eBookPath & "\data.xml")
                    ToolStripComboBox2eBook.Items.Add(newName)
                Else
                    MsgBox(newName + ", already exist.", MsgBoxStyle.Information, "Please try other name")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs only when more than one resource exists, so at least one always remains. After a Yes
    ''' answer it deletes the selected folder and everything in it, then selects index 0, which
    ''' reloads the first resource.
    ''' </summary>
    Private Sub ToolStripMenuItem1RemoveResource_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1RemoveResource.Click
        Try
            If ToolStripComboBox2eBook.Items.Count > 1 Then
                Dim deleteItemName As String = ToolStripComboBox2eBook.Items(ToolStripComboBox2eBook.SelectedIndex).ToString
                Dim eBookPath As String = Application.StartupPath & "\eBook\" & deleteItemName
                Dim DialogResultConFirm As DialogResult = MsgBox("are you sure to delete " + deleteItemName, MsgBoxStyle.YesNo)
                If DialogResultConFirm = Windows.Forms.DialogResult.Yes Then
                    Directory.Delete(eBookPath, True)
                    ToolStripComboBox2eBook.Items.RemoveAt(ToolStripComboBox2eBook.SelectedIndex)
                    ToolStripComboBox2eBook.SelectedIndex = 0
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Renames the selected resource folder and replaces its combo entry; the new name goes to the
    ''' end of the list and index 0 is selected, which reloads the first entry. Directory.Move runs
    ''' first and throws if the target already exists, and the Catch then leaves the list unchanged.
    ''' </summary>
    Private Sub ToolStripMenuItem1EditResourceName_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1EditResourceName.Click
        Try
            Dim NewName As String
            Dim RenameItemName As String = ToolStripComboBox2eBook.Items(ToolStripComboBox2eBook.SelectedIndex).ToString
            NewName = InputBox("Enter the new name", "Rename : " + RenameItemName)
            Dim eBookPath As String = Application.StartupPath & "\eBook\"
            If NewName <> RenameItemName Then

                Directory.Move(eBookPath & RenameItemName, eBookPath & NewName)
                ToolStripComboBox2eBook.Items.RemoveAt(ToolStripComboBox2eBook.SelectedIndex)
                ToolStripComboBox2eBook.Items.Add(NewName)
                ToolStripComboBox2eBook.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub CheckForUpdate()
        Try
            If My.Computer.Network.Ping("www.google.com", "60") Then
            Else
                Exit Sub
            End If
            Dim DataTab As DataTable
            Dim Up_Version As String
            Dim Up_Change As String
            DataTab = GetPadFile()
            Up_Version = DataTab.Rows(0).Item("Program_Version").ToString.Trim
            Up_Change = DataTab.Rows(0).Item("Program_Change_Info").ToString
            Dim str As String
            str = My.Application.Info.Version.ToString.Trim
            Dim parts() As String = str.Split(".")
            str = parts(0) & "." & parts(1) & "." & parts(2)
            Dim updateShow As CheckForUpdated
            If Up_Version <> str Then
                updateShow = New CheckForUpdated
                updateShow.UpdateGetUpdateVersion = Up_Version
                updateShow.WhatNew = Up_Change
                updateShow.Show()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Downloads the program information XML through the system proxy with a 2-second timeout and
    ''' returns its Program_Info table. It returns Nothing on any network or parse failure, and also
    ''' when that table is absent.
    ''' </summary>
    Private Function GetPadFile() As DataTable
        Dim reader As System.Xml.XmlTextReader
        ' string contains url to your rss feed.

        Dim request As System.Net.WebRequest = System.Net.WebRequest.Create("http://www.vendor.example/pad/TxtReaderXpresss_pad_file.xml")
        'The request goes through the system's proxy settings, as the licence
        'requests do.
        Dim proxy As System.Net.IWebProxy = System.Net.WebRequest.GetSystemWebProxy()

        request.Proxy = proxy
        request.Timeout = 2000
        Try
            Dim response As System.Net.WebResponse = request.GetResponse()


            reader = New System.Xml.XmlTextReader(response.GetResponseStream())
            Dim rssDataSet As System.Data.DataSet = New System.Data.DataSet()
            rssDataSet.ReadXml(reader)
            reader.Close()
            response.Close()
            Return rssDataSet.Tables("Program_Info")
        Catch expa As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Fills both encoding combos and EncodingArray in the same order. Index 0 is "System Default"
    ''' in all three, and each later index holds an encoding's display name in the combos and its
    ''' code page in the array. GetTextEncodingFormat relies on this alignment.
    ''' </summary>
    Sub GetSampleEncoding()
        '==============================
        'ComboBox1Encoding
        '==============================
        Try
            ComboBox1Encoding.Items.Add("System Default")
            EncodingListToolStripComboBox2.Items.Add("System Default")
            EncodingArray = New ArrayList
            EncodingArray.Add("System Default")
            For Each ei As EncodingInfo In Encoding.GetEncodings()
                Dim e As Encoding = ei.GetEncoding()
                ComboBox1Encoding.Items.Add(ei.DisplayName)
                EncodingListToolStripComboBox2.Items.Add(ei.DisplayName)
                EncodingArray.Add(e.CodePage)
            Next
            If ComboBox1Encoding.Items.Count > 0 Then
                ComboBox1Encoding.SelectedIndex = 0
                EncodingListToolStripComboBox2.SelectedIndex = 0

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The encoding chosen under Text File (*.txt) Encoding; for "System Default" the file's byte
    ''' order mark decides, and a file without one is read as Encoding.Default.
    ''' </summary>
    Function GetTextEncodingFormat(ByVal sPath As String) As Encoding
        ' An index above 0 maps straight to a code page; for example, index 5 returns
        ' Encoding.GetEncoding(CInt(EncodingArray(5))). Index 0, or -1 when nothing is selected,
        ' falls through to byte order mark detection.
        Dim i As Integer = EncodingListToolStripComboBox2.SelectedIndex
        If i > 0 Then Return Encoding.GetEncoding(CInt(EncodingArray(i)))
        Dim bom(3) As Byte
        ' Reads up to four bytes; a shorter or empty file leaves the remaining bytes at zero,
        ' which matches no mark and gives Encoding.Default.
        Using fs As New FileStream(sPath, FileMode.Open, FileAccess.Read)
            fs.Read(bom, 0, 4)
        End Using
        If bom(0) = &HEF AndAlso bom(1) = &HBB AndAlso bom(2) = &HBF Then Return Encoding.UTF8
        ' The UTF-32 little-endian mark FF FE 00 00 begins with the UTF-16 little-endian mark FF
        ' FE, so it must be tested first or UTF-32 files would be read as UTF-16.
        If bom(0) = &HFF AndAlso bom(1) = &HFE AndAlso bom(2) = 0 AndAlso bom(3) = 0 Then Return Encoding.UTF32
        If bom(0) = &HFF AndAlso bom(1) = &HFE Then Return Encoding.Unicode
        If bom(0) = &HFE AndAlso bom(1) = &HFF Then Return Encoding.BigEndianUnicode
        Return Encoding.Default
    End Function
End Class
