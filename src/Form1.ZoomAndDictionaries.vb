' Handles several menu actions on the main form. Some change the text size or zoom of a web page
' in the selected tab, some switch three side panels, and some load word lists used for lookup.
' Each tab handler branches on the tab's Tag string, and only the "web" branch does any work.
' Dictionary files are read line by line from a subfolder of eDictionaries, and each line becomes
' a DivDictionary entry. loaddicdata rebuilds autocompleteDictionaryDatabase from the folder in
' loaddic, and the default property GotItMeaning searches only that list. flowlayoutrelocation
' hides the panels and resets their visibility flags, and the panel toggle handlers depend on
' those flags.
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.IO
Imports Ionic.Zip
Imports System.Data.OleDb
Imports System.Web
Imports System.Net.Sockets
Imports System
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Imports word = Microsoft.Office.Interop.Word
Imports System.Runtime.InteropServices
Imports System.Speech.Synthesis
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Members have no explicit values, so they are numbered 0 to 12 in declaration order, from
    ''' RecentFile = 0 to isNull = 12.
    ''' </summary>
    Enum FileManagerTreeView
        RecentFile
        MyDocument
        Computer
        MyFiles
        MyRecentFile
        Desktop
        Bookmark
        BookmarkTOC
        BookmarkFile
        xmlbookmark
        ieFavTOC
        ieFavFile
        isNull

    End Enum

    ''' <summary>
    ''' The "txt", "rtf" and "pdf" cases are empty, so only a web tab reacts. The page is the tab
    ''' page at the selected index, and its first control is taken as the browser. Any error is
    ''' swallowed silently, such as having no selected tab (index -1), no loaded document, or a
    ''' first control that is not a WebBrowser.
    ''' </summary>
    Private Sub ToolStripMenuItem20_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem20.Click
        Try
            Dim t As TabPage = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case t.Tag
                Case "txt"
                Case "rtf"

                Case "pdf"
                Case "web"

                    Dim browser As WebBrowser = t.Controls.Item(0)


                    Dim htmlDoc As HtmlDocument = browser.Document
                    Dim valueStr As Object = "3"
                    Dim emptyObj As Object = Nothing
                    ' FontSize acts on the current selection, so the whole document is selected
                    ' first. Unselect afterwards keeps the page from staying highlighted.
                    htmlDoc.ExecCommand("SelectAll", False, emptyObj)
                    ' The value uses the HTML font scale of 1 to 7, where "3" is the normal size.
                    ' The sibling handlers differ only in this value.
                    htmlDoc.ExecCommand("FontSize", False, valueStr)
                    htmlDoc.ExecCommand("Unselect", False, emptyObj)

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as the size "3" handler, with size "4".
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem21.Click

        Try
            Dim t As TabPage = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case t.Tag
                Case "txt"
                Case "rtf"

                Case "pdf"
                Case "web"

                    Dim browser As WebBrowser = t.Controls.Item(0)


                    Dim htmlDoc As HtmlDocument = browser.Document
                    Dim valueStr As Object = "4"
                    Dim emptyObj As Object = Nothing
                    htmlDoc.ExecCommand("SelectAll", False, emptyObj)
                    htmlDoc.ExecCommand("FontSize", False, valueStr)
                    htmlDoc.ExecCommand("Unselect", False, emptyObj)

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same select, resize and unselect sequence, with size "5".
    ''' </summary>
    Private Sub ToolStripMenuItem22_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem22.Click

        Try
            Dim t As TabPage = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case t.Tag
                Case "txt"
                Case "rtf"

                Case "pdf"
                Case "web"
                    Dim browser As WebBrowser = t.Controls.Item(0)


                    Dim htmlDoc As HtmlDocument = browser.Document
                    Dim valueStr As Object = "5"
                    Dim emptyObj As Object = Nothing
                    htmlDoc.ExecCommand("SelectAll", False, emptyObj)
                    htmlDoc.ExecCommand("FontSize", False, valueStr)
                    htmlDoc.ExecCommand("Unselect", False, emptyObj)

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same sequence, with size "6".
    ''' </summary>
    Private Sub ToolStripMenuItem23_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem23.Click
        Try
            Dim t As TabPage = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case t.Tag
                Case "txt"
                Case "rtf"

                Case "pdf"
                Case "web"
                    Dim browser As WebBrowser = t.Controls.Item(0)


                    Dim htmlDoc As HtmlDocument = browser.Document
                    Dim valueStr As Object = "6"
                    Dim emptyObj As Object = Nothing
                    htmlDoc.ExecCommand("SelectAll", False, emptyObj)
                    htmlDoc.ExecCommand("FontSize", False, valueStr)
                    htmlDoc.ExecCommand("Unselect", False, emptyObj)

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same sequence, with size "7", the largest step on the HTML scale.
    ''' </summary>
    Private Sub ToolStripMenuItem24_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem24.Click

        Try
            Dim t As TabPage = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case t.Tag
                Case "txt"
                Case "rtf"

                Case "pdf"
                Case "web"

                    Dim browser As WebBrowser = t.Controls.Item(0)


                    Dim htmlDoc As HtmlDocument = browser.Document
                    Dim valueStr As Object = "7"
                    Dim emptyObj As Object = Nothing
                    htmlDoc.ExecCommand("SelectAll", False, emptyObj)
                    htmlDoc.ExecCommand("FontSize", False, valueStr)
                    htmlDoc.ExecCommand("Unselect", False, emptyObj)

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Appends a zoom declaration to the body's inline style rather than replacing it. Repeated
    ''' clicks keep lengthening the string, but the last zoom declaration wins in CSS. So
    ''' "color:red" becomes "color:red;zoom:50%", and a later 120% click gives
    ''' "color:red;zoom:50%;zoom:120%", which renders at 120%.
    ''' </summary>
    Private Sub ToolStripMenuItem25_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem25.Click

        Try
            Dim t As TabPage = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case t.Tag
                Case "txt"
                Case "rtf"

                Case "pdf"
                Case "web"
                    Dim browser As WebBrowser = t.Controls.Item(0)

                    ' The leading semicolon separates the new declaration from any existing ones.
                    ' If Style is Nothing, VB string concatenation treats it as empty, giving
                    ' ";zoom:50%".
                    browser.Document.Body.Style += ";zoom:50%"

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same append technique, with zoom 80%.
    ''' </summary>
    Private Sub ToolStripMenuItem26_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem26.Click

        Try
            Dim t As TabPage = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case t.Tag
                Case "txt"
                Case "rtf"

                Case "pdf"
                Case "web"

                    Dim browser As WebBrowser = t.Controls.Item(0)

                    browser.Document.Body.Style += ";zoom:80%"

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same append, with zoom 100%. This restores normal size because it becomes the last zoom
    ''' declaration.
    ''' </summary>
    Private Sub ToolStripMenuItem27_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem27.Click

        Try
            Dim t As TabPage = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case t.Tag
                Case "txt"
                Case "rtf"

                Case "pdf"
                Case "web"
                    Dim browser As WebBrowser = t.Controls.Item(0)

                    browser.Document.Body.Style += ";zoom:100%"

            End Select
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same append, with zoom 120%.
    ''' </summary>
    Private Sub ToolStripMenuItem28_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem28.Click

        Try
            Dim t As TabPage = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case t.Tag
                Case "txt"
                Case "rtf"

                Case "pdf"
                Case "web"

                    Dim browser As WebBrowser = t.Controls.Item(0)

                    browser.Document.Body.Style += ";zoom:120%"

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same append, with zoom 150%.
    ''' </summary>
    Private Sub ToolStripMenuItem29_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem29.Click

        Try
            Dim t As TabPage = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case t.Tag
                Case "txt"
                Case "rtf"

                Case "pdf"
                Case "web"

                    Dim browser As WebBrowser = t.Controls.Item(0)

                    browser.Document.Body.Style += ";zoom:150%"

            End Select
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same append, with zoom 200%.
    ''' </summary>
    Private Sub ToolStripMenuItem30_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem30.Click

        Try
            Dim t As TabPage = TabControl1.Controls.Item(TabControl1.SelectedIndex)
            Select Case t.Tag
                Case "txt"
                Case "rtf"

                Case "pdf"
                Case "web"

                    Dim browser As WebBrowser = t.Controls.Item(0)

                    browser.Document.Body.Style += ";zoom:200%"

            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Adds a page source to the end of epubpagearray, keeping call order.
    ''' </summary>
    Sub Addepubpagearray(ByVal src As String)

        epubpagearray.Add(src)
    End Sub

    Sub clearepubpagearray()

        ' Assigns a new empty list instead of clearing the old one, so any other reference to the
        ' previous list keeps its contents.
        epubpagearray = New ArrayList
    End Sub
    ''' <summary>
    ''' Write-only, so the stored totalepubpage can be set through this property but not read back
    ''' through it.
    ''' </summary>
    WriteOnly Property setepubtotalpage() As Integer

        Set(ByVal value As Integer)

            totalepubpage = value

        End Set
    End Property

    ''' <summary>
    ''' Each click creates a new non-modal dialog, and Show returns immediately, so several dialogs
    ''' can be open at once.
    ''' </summary>
    Private Sub ToolStripButton2DictionaryLite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2DictionaryLite.Click
        Try
            Dim DictionaryLiteDialog11 As New DictionaryLiteDialog1

            DictionaryLiteDialog11.Show()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Parks the three side panels inside Panel1bg, hidden and the same size, anchored 450 pixels
    ''' left of and above the background's bottom-right corner. With Panel1bg at 1200x800, each
    ''' panel goes to (750, 350). The visibility flags are then reset to match the hidden state.
    ''' </summary>
    Public Sub flowlayoutrelocation()
        Try

            Dim XX As Integer = Panel1bg.Width - 450
            Dim YY As Integer = Panel1bg.Height


            ' 355 is the panel width used below, so the dictionary table fills each panel's width.
            Me.TableLayoutPanel3Dictionary.Width = 355


            With FlowLayoutPanel2Quickword
                .Hide()
                .Parent = Panel1bg
                .Width = 355
                .Height = TableLayoutPanel3Dictionary.Height + 10
                ' Top is overwritten by the Location on the next line, so the final Y position is
                ' YY - 450.
                .Top = 1000000000
                .Location = New Drawing.Point(XX, YY - 450)
                .BringToFront()
            End With

            ' The inner containers are 10 pixels narrower and shorter than their panels, which are
            ' 355 wide and the table height + 10 tall.
            Me.SplitContainer3FM.Width = 345
            Me.SplitContainer3FM.Height = TableLayoutPanel3Dictionary.Height

            With FlowLayoutPanel2FileManager
                .Hide()
                .Parent = Panel1bg
                .Width = 355
                .Height = TableLayoutPanel3Dictionary.Height + 10
                .Top = 1000000000
                .Location = New Drawing.Point(XX, YY - 450)
                .BringToFront()
            End With

            Me.SplitContainer7eBook.Width = 345
            Me.SplitContainer7eBook.Height = TableLayoutPanel3Dictionary.Height

            With FlowLayoutPanel2eBookresource
                .Hide()
                .Parent = Panel1bg
                .Width = 355
                .Height = TableLayoutPanel3Dictionary.Height + 10
                .Top = 1000000000
                .Location = New Drawing.Point(XX, YY - 450)
                .BringToFront()
            End With



            ' The toggle handlers read these flags rather than the controls' Visible state, so the
            ' flags must stay false while the panels are hidden here.
            flquickwordisvisible = False
            flfoldermanagerisvisible = False


            flresourceisvisible = False
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Toggles the quick-word panel. Showing it hides the other two panels and clears their flags,
    ''' so these toggles never leave two panels shown together. Errors are ignored here, while the
    ''' two sibling toggles show a message box.
    ''' </summary>
    Private Sub ToolStripButton2_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Try
            If Not flquickwordisvisible Then
                Me.FlowLayoutPanel2Quickword.Show()
                flquickwordisvisible = True

                flresourceisvisible = False
                flfoldermanagerisvisible = False
                Me.FlowLayoutPanel2eBookresource.Hide()
                Me.FlowLayoutPanel2FileManager.Hide()
            Else
                Me.FlowLayoutPanel2Quickword.Hide()
                flquickwordisvisible = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same toggle for the file manager panel. Showing it hides the quick-word and resource panels.
    ''' </summary>
    Private Sub ToolStripButton6_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton6.Click
        Try
            If Not flfoldermanagerisvisible Then
                Me.FlowLayoutPanel2FileManager.Show()
                flfoldermanagerisvisible = True

                flresourceisvisible = False

                flquickwordisvisible = False
                Me.FlowLayoutPanel2eBookresource.Hide()
                Me.FlowLayoutPanel2Quickword.Hide()
            Else
                Me.FlowLayoutPanel2FileManager.Hide()
                flfoldermanagerisvisible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same toggle for the eBook resource panel. Showing it hides the file manager and quick-word
    ''' panels.
    ''' </summary>
    Private Sub ToolStripButton9_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton9.Click
        Try
            If Not flresourceisvisible Then
                Me.FlowLayoutPanel2eBookresource.Show()
                flresourceisvisible = True

                flquickwordisvisible = False
                flfoldermanagerisvisible = False
                Me.FlowLayoutPanel2FileManager.Hide()
                Me.FlowLayoutPanel2Quickword.Hide()
            Else
                Me.FlowLayoutPanel2eBookresource.Hide()
                flresourceisvisible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The selected item's text is taken as a subfolder name under eDictionaries. With no
    ''' selection, Items(-1) throws, the error is swallowed, and loaddic stays unchanged.
    ''' </summary>
    Private Sub ComboBox1AutocompleteDictionary_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1AutocompleteDictionary.SelectedIndexChanged
        Try
            Dim dic As String
            dic = ComboBox1AutocompleteDictionary.Items(ComboBox1AutocompleteDictionary.SelectedIndex).ToString
            loaddic = eDictionaries + "\" + dic

            loaddicdata()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Appends to autocompleteDictionaryEnglishDefaultDatabase without clearing it first, so a
    ''' second call duplicates every entry. It also points loaddic at the English folder, so a later
    ''' loaddicdata reloads English.
    ''' </summary>
    Public Sub loaddefaultautocompleteDictionaryEnglishDefaultDatabase()
        Try


            Dim defaultsubFolderstr As String = "English"
            loaddic = eDictionaries + "\" + defaultsubFolderstr

            Dim subFolderstr As String = loaddic

            ' Reads every .txt file in the folder in the order GetFiles returns them. Files are
            ' decoded as UTF-16 unless a byte order mark names another encoding.
            Dim filePaths As String() = Directory.GetFiles(subFolderstr, "*.txt")
            For Each filePath As String In filePaths

                ' Create a new file stream in read mode.
                Dim streamreader As New StreamReader(filePath, System.Text.Encoding.Unicode)
                Dim line As String
                ' Read lines until we reach the end of file.
                Do While streamreader.Peek() >= 0



                    ' Trimming first means lines holding only whitespace count as empty and are
                    ' skipped.
                    line = streamreader.ReadLine.Trim

                    If line.Length > 0 Then


                        ' Splits at the first "=" only. The translation part starts at that "=",
                        ' and every "=" in it is removed, so "a=b=c" gives word "a" and
                        ' translation "bc". "cat = chat" gives "cat" and " chat", because the
                        ' removal happens after the trim.
                        Dim equalsIndex As Integer = line.IndexOf("=", 0)
                        If equalsIndex <> -1 Then
                            Dim foreignword As String = line.Substring(0, equalsIndex).Trim
                            Dim translateword As String = line.Substring(equalsIndex, line.Length - equalsIndex).Trim
                            Dim itm As New Form1.DivDictionary(foreignword.Trim, translateword.Replace("=", ""))


                            autocompleteDictionaryEnglishDefaultDatabase.Add(itm)
                        Else
                            ' A line with no "=" still becomes an entry, with an empty
                            ' translation.
                            Dim itm As New Form1.DivDictionary(line.Trim, "")
                            autocompleteDictionaryEnglishDefaultDatabase.Add(itm)
                        End If
                    End If
                Loop
                streamreader.Close()
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Replaces autocompleteDictionaryDatabase with a new list before reading. If reading fails
    ''' partway, the list holds only the entries read so far, and the stack trace is shown. Lines
    ''' are parsed exactly as in the English loader.
    ''' </summary>
    Public Sub loaddicdata()
        Try
            ' Process the list of files found in the directory.


            Dim subFolderstr As String = loaddic
            autocompleteDictionaryDatabase = New ArrayList
            Dim filePaths As String() = Directory.GetFiles(subFolderstr, "*.txt")
            For Each filePath As String In filePaths

                ' Create a new file stream in read mode.
                Dim streamreader As New StreamReader(filePath, System.Text.Encoding.Unicode)
                Dim line As String
                ' Read lines until we reach the end of file.
                Do While streamreader.Peek() >= 0



                    line = streamreader.ReadLine.Trim

                    If line.Length > 0 Then


                        Dim equalsIndex As Integer = line.IndexOf("=", 0)
                        If equalsIndex <> -1 Then
                            Dim foreignword As String = line.Substring(0, equalsIndex).Trim
                            Dim translateword As String = line.Substring(equalsIndex, line.Length - equalsIndex).Trim
                            Dim itm As New Form1.DivDictionary(foreignword.Trim, translateword.Replace("=", ""))

                            autocompleteDictionaryDatabase.Add(itm)
                        Else
                            Dim itm As New Form1.DivDictionary(line.Trim, "")
                            autocompleteDictionaryDatabase.Add(itm)
                        End If
                    End If
                Loop
                streamreader.Close()
            Next
        Catch ex As Exception
            MsgBox(ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' An immutable pair of strings set only by the constructor. A default instance has both values
    ''' Nothing.
    ''' </summary>
    Protected Structure Divisions
        'word structures
        Private divKeys As String
        Private divValues As String
        'constructors


        Sub New(ByVal Keys As String, ByVal Values As String)
            divKeys = Keys
            divValues = Values
        End Sub

        ReadOnly Property getKeys() As String

            Get
                Return divKeys
            End Get
        End Property

        ReadOnly Property getValues() As String

            Get
                Return divValues
            End Get
        End Property


    End Structure


    ''' <summary>
    ''' One word and its translation. A default instance has both fields Nothing, which GotItMeaning
    ''' relies on when no entry matches.
    ''' </summary>
    Protected Structure DivDictionary
        'word structures
        Private divWord As String
        Private divTranslate As String
        'constructors


        Sub New(ByVal word As String, ByVal translate As String)
            divWord = word
            divTranslate = translate
        End Sub

        ReadOnly Property getdivWord() As String

            Get
                Return divWord
            End Get
        End Property

        ReadOnly Property getdivTranslate() As String

            Get
                Return divTranslate
            End Get
        End Property


    End Structure
    ''' <summary>
    ''' As the default property, it lets callers write form("word") to get a translation. Only
    ''' autocompleteDictionaryDatabase is searched, not the English default list. When the same word
    ''' appears more than once, the first entry in file and line order wins.
    ''' </summary>
    Protected Friend Default ReadOnly Property GotItMeaning(ByVal searching As String) As String
        'Restriction: loaddic, loaddefaultdic, autocompleteDictionaryDatabase=which is ready only be used.


        Get

            Dim newsearch As String = ""
            Try

                ' Each ArrayList element is cast to DivDictionary as it is read, and any other
                ' element type throws into the Catch. The query is deferred and runs only when
                ' FirstOrDefault is called.
                Dim newsearch1 = From div As DivDictionary In autocompleteDictionaryDatabase Where div.getdivWord = searching Select div
                ' With no match, FirstOrDefault gives a default structure, whose Nothing
                ' translation is returned as "". If the list was never loaded, the exception is
                ' caught and "" is returned.
                newsearch = newsearch1.FirstOrDefault.getdivTranslate
            Catch ex As Exception

            End Try

            Return If(newsearch, "")
        End Get


    End Property


End Class
