' Displays an ePub book inside a Windows Forms control. A hosted WPF chapter control raises events
' that this control handles to open pages in WebBrowser1, show hover previews in WebBrowser2, and
' record the book folder and title. Page list, prev/next buttons, the auto-scroll timer and the
' bookmark resume all resolve a page source and open it through OpenPage, with
' ToolStripTextBox1Goto holding the current page number. When self-read is on, page or selection
' text is passed out through SelectedText. OpenEpubFile and OpenUseCache must be set before the
' control loads, because Load builds the chapter control from them.
Imports System.Windows.Forms
Imports System.Web
Imports System
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Public Class ePubPageViewerUserControl
    ''' <summary>
    ''' Set only when the chapter control raises epubfolderpath; it stays empty until then. It is
    ''' the folder that holds bookmark.txt and the folder that the remove button deletes.
    ''' </summary>
    Dim bookFolderPath As String = ""
    Dim epubpageselectednumber As Integer
    ''' <summary>
    ''' Kept as a numeric string holding the last zero-based page index, so the total shown is this
    ''' value plus one. For example, "9" shows 10.
    ''' </summary>
    Dim epubpagetotalnumber As String = "0"
    Dim sPath As String = ""
    Dim useCache As Boolean = False
    ''' <summary>
    ''' Page sources stored as strings, copied from Form1 at load. The number in the goto box is
    ''' turned into an index into this list by the navigation handlers.
    ''' </summary>
    Dim pagearray As New ArrayList
    ''' <summary>
    ''' The URI last opened in WebBrowser1, including any "#fragment". The bookmark saves this
    ''' value.
    ''' </summary>
    Dim currentpath As String = ""

    ''' <summary>
    ''' The cursor position in Panel1ePubCtrl coordinates, used to place the hover preview
    ''' vertically.
    ''' </summary>
    Dim LocalMousePosition As Point = New Point
    ''' <summary>
    ''' Raised with either the selected text or the whole page text. Each place that raises it first
    ''' checks that isselfread is on.
    ''' </summary>
    Public Event SelectedText(ByVal words As String)
    Public Event sPubTitle(ByVal words As String)

    ''' <summary>
    ''' Auto-scroll stall detection: the ScrollTop seen on the last tick, and how many ticks in a
    ''' row it has not changed. Both are reset whenever a new document loads.
    ''' </summary>
    Dim lastposition As Integer = -1
    Dim counttonextpage As Integer = 0
    ''' <summary>
    ''' Pixels added to ScrollTop on each timer tick, set from 1 to 10 by the step menu.
    ''' </summary>
    Dim scrollscalespeed As Integer = 1

    Dim autopagescroll As Boolean = False
    ''' <summary>
    ''' Timer interval in milliseconds. It reaches Timer1 only through setTimer, and only while
    ''' auto-scroll is running.
    ''' </summary>
    Dim scrollspeed As Integer = 1000
    Dim isselfread As Boolean = False


    ''' <summary>
    ''' Filled by the Resume menu and applied once in WebBrowser1_DocumentCompleted when resumefile
    ''' is non-empty. They are then cleared, so later page loads scroll to the top again.
    ''' </summary>
    Private resumelocation As Integer = 0
    Private resumepageid As Integer = 0
    Private resumefile As String = ""

    ''' <summary>
    ''' PUT THE ePub File you want to Open
    ''' </summary>
    ''' <value>File Directory</value>
    ''' <returns>File Directory</returns>
    ''' <remarks></remarks>
    Public WriteOnly Property OpenEpubFile() As String
        Set(ByVal value As String)
            ' Only stored here. Load passes it to the chapter control, so it has no effect if it
            ' is set after the control has loaded.
            sPath = value
        End Set
    End Property

    ''' <summary>
    ''' Clean the all file after restart applicaiton, relaunch app, or close the software.
    ''' </summary>
    ''' <value>true,false</value>
    ''' <remarks></remarks>
    Public WriteOnly Property OpenUseCache() As Boolean
        Set(ByVal value As Boolean)
            ' Only stored here. Like OpenEpubFile, it is read when Load builds the chapter
            ' control.
            useCache = value
        End Set
    End Property

    ''' <summary>
    ''' The order matters: the chapter control is built first, then the page list is copied from
    ''' Form1, and only then does Form1 clear its shared array. Clearing first would leave pagearray
    ''' empty.
    ''' </summary>
    Private Sub ePubPageViewerUserControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The preview panel stays hidden until the pointer hovers an entry in the chapter list.
        FlowLayoutPanel1.Visible = False
        ' The WPF chapter list cannot load under Mono; its failure is shown and the page viewer
        ' still opens, as the start page's is caught in CreateTabPageClient.
        Try
            CreateCtrl()
        Catch ex As Exception
            Form1.ShowMessage(ex.Message, "ePub")
        End Try
        WebBrowser1.Dock = DockStyle.Fill
        addepubpageSrc(Form1.epubpagearray)
        Form1.clearepubpagearray()
        setpageno(Form1.totalepubpage)
    End Sub
    ''' <summary>
    ''' Stores the page index and shows it as a count. For example, ids 9 shows "10".
    ''' </summary>
    Public Sub setpageno(ByVal ids As Integer)
        epubpageselectednumber = ids
        ToolStripLabel2totalpage.Text = CStr(ids + 1)
    End Sub
    ''' <summary>
    ''' Wraps the WPF epub control in an ElementHost that fills Panel1ePubCtrl. openEpubdocument is
    ''' called before the handlers are attached, so any event raised during that call is not handled
    ''' here.
    ''' </summary>
    Public Sub CreateCtrl()
        'put the ePubViewerCtrl in the panel
        Dim eHost As New Integration.ElementHost()
        Dim epub As New TxtReaderXpress.epub()
        eHost.Child = epub
        eHost.Dock = DockStyle.Fill
        epub.openEpubdocument(sPath, useCache)

        AddHandler epub.OpenUrlePub, AddressOf Me.OpenThePath
        AddHandler epub.showdescription, AddressOf Me.showdescription
        AddHandler epub.epubfolderpath, AddressOf Me.epubfolderpath
        AddHandler epub.epubpagemousein, AddressOf Me.epubpagemousein1
        AddHandler epub.epubpagemouseout, AddressOf Me.epubpagemouseout1
        AddHandler epub.epubtitle, AddressOf Me.UpdateTitle

        Panel1ePubCtrl.Controls.Add(eHost)
    End Sub
    ''' <summary>
    ''' The selected number comes from texts, but the label is rebuilt from the stored
    ''' epubpagetotalnumber, not from texts. A non-numeric texts makes CInt throw out of this
    ''' method.
    ''' </summary>
    Public Sub epubtotalpage(ByVal texts As String)

        epubpageselectednumber = CInt(texts)
        ToolStripLabel2totalpage.Text = CStr(CDbl(epubpagetotalnumber) + 1)
    End Sub
    ''' <summary>
    ''' Appends to the list without clearing it, storing each item's ToString. If an item throws, a
    ''' message box is shown and the remaining items are not added.
    ''' </summary>
    Public Sub addepubpageSrc(ByVal pgsrc As ArrayList)
        Try
            For Each item As Object In pgsrc
                pagearray.Add(item.ToString())
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub epubfolderpath(ByVal dir1 As String)
        bookFolderPath = dir1
    End Sub
    ''' <summary>
    ''' texts must be an absolute URI; otherwise the Uri constructor throws out of this handler.
    ''' </summary>
    Public Sub showdescription(ByVal texts As String)
        WebBrowser1.Navigate(New Uri(texts))
    End Sub
    ''' <summary>
    ''' Handles a chapter chosen in the chapter control. pageid and totalpage must be numeric
    ''' strings. For example, pageid "3" and totalpage "24" put 3 in the goto box and show 25 as the
    ''' total.
    ''' </summary>
    Public Sub OpenThePath(ByVal pathstring As String, ByVal pageid As String, ByVal totalpage As String)

        epubpageselectednumber = CInt(pageid)
        currentpath = pathstring
        epubpagetotalnumber = totalpage
        WebBrowser1.Navigate(New Uri(pathstring))
        ' Hides back/forward and turns navigation back on, because LinkClicked may have turned it
        ' off.
        gobacknextOff()
        ToolStripTextBox1Goto.Text = CStr(epubpageselectednumber)
        ToolStripLabel2totalpage.Text = CStr(CDbl(epubpagetotalnumber) + 1)
    End Sub
    Public Sub UpdateTitle(ByVal stitle As String)
        RaiseEvent sPubTitle(stitle)
    End Sub
    ''' <summary>
    ''' Shows the back/forward buttons once a link inside a page has been followed.
    ''' </summary>
    Public Sub gobacknextOn()
        Try
            ToolStripButton4.Visible = True
            ToolStripButton5.Visible = True
            ToolStripSeparator2.Visible = True
        Catch ex As Exception

        End Try

    End Sub
    Public Sub gobacknextOff()
        Try
            ToolStripButton4.Visible = False
            ToolStripButton5.Visible = False
            ToolStripSeparator2.Visible = False
            WebBrowser1.AllowNavigation = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads src into the small WebBrowser2 and moves FlowLayoutPanel1 into SplitContainer2.Panel2,
    ''' near the cursor. The panel is kept within the height of WebBrowser1.
    ''' </summary>
    Public Sub epubpagemousein1(ByVal texts As String, ByVal src As String)
        Try
            OpenPagePreview(src, "0")
            Label1.Text = texts

            FlowLayoutPanel1.Visible = True
            LocalMousePosition = Panel1ePubCtrl.PointToClient(Cursor.Position)

            FlowLayoutPanel1.Parent = SplitContainer2.Panel2
            Dim ylocation As Integer
            ' The panel starts 95 px above the cursor. For example, cursor Y 50 gives -45, which
            ' the next check clamps to 0.
            ylocation = LocalMousePosition.Y - 95


            Dim menulocation As New Point(0, ylocation)

            FlowLayoutPanel1.Location = menulocation
            FlowLayoutPanel1.ResumeLayout()

            If FlowLayoutPanel1.Location.Y < 0 Then
                ylocation = 0
                FlowLayoutPanel1.Location = New Point(0, 0)
            End If

            ' Pulls the panel up so its bottom edge meets the browser's bottom edge. For example,
            ' panel height 200, browser height 500 and Y 405: 605 exceeds 500 by 105, so Y becomes
            ' 300.
            If (Math.Round(FlowLayoutPanel1.Location.Y + FlowLayoutPanel1.Height) > WebBrowser1.Height) Then
                ylocation = Math.Round(FlowLayoutPanel1.Location.Y + FlowLayoutPanel1.Height) - WebBrowser1.Height
                ylocation = FlowLayoutPanel1.Location.Y - ylocation
                FlowLayoutPanel1.Location = New Point(0, ylocation)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Hides the preview when the pointer leaves a chapter entry.
    ''' </summary>
    Public Sub epubpagemouseout1(ByVal texts As String)
        Try
            FlowLayoutPanel1.Visible = False
            LocalMousePosition = Panel1ePubCtrl.PointToClient(Cursor.Position)


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Runs on every page load in WebBrowser1. It resets the auto-scroll stall state, attaches DOM
    ''' handlers to the new document, passes page text out if self-read is on, and applies a pending
    ''' bookmark scroll.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        Try
            ' Without this reset, a stall counted on the previous page would carry into the new
            ' one and could turn the page early.
            lastposition = -1
            counttonextpage = 0
        Catch ex As Exception

        End Try

        Try
            Dim body As HtmlElement = WebBrowser1.Document.Body
            ' Handlers belong to a document's elements, so they are attached again for each newly
            ' loaded page.
            body.AttachEventHandler("onmouseup", AddressOf Me.IE_BodyMouseUp)

            Dim webPageLinks As HtmlElementCollection = WebBrowser1.Document.Links
            For Each link As HtmlElement In webPageLinks
                link.AttachEventHandler("onclick", AddressOf Me.LinkClicked)
            Next link

            WebBrowser1.Document.Body.AttachEventHandler("onscroll", AddressOf Me.IE_Bodyscroll)

        Catch ex As Exception

        End Try

        Try
            ' Both branches raise the same text, so whenever self-read is on, the whole page text
            ' is sent on every load, whether or not auto-scroll is running.
            If autopagescroll = False And isselfread = True Then
                Dim alltextword As String = WebBrowser1.Document.Body.InnerText()
                RaiseEvent SelectedText(alltextword)
            End If
            If autopagescroll = True And isselfread = True Then
                Dim getallword As String = WebBrowser1.Document.Body.InnerText()
                RaiseEvent SelectedText(getallword)
            End If
        Catch ex As Exception

        End Try

        Try

        Catch ex As Exception

        End Try


        Try
            ' A pending resume restores the saved scroll offset and page number. Clearing
            ' resumefile makes this happen only once.
            If resumefile.Length > 0 Then
                WebBrowser1.Document.Body.ScrollTop = resumelocation
                ToolStripTextBox1Goto.Text = CStr(resumepageid)
                resumelocation = 0
                resumepageid = 0
                resumefile = ""
            Else
                WebBrowser1.Document.Body.ScrollTop = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Takes over link clicks. Links that do not start with "http" are treated as local book files
    ''' and opened through OpenPage. http links to anything other than .epub are handed to Form1 and
    ''' blocked here. http .epub links navigate in this browser.
    ''' </summary>
    Private Sub LinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        Try

            WebBrowser1.Stop()
            WebBrowser1.Stop()
            Dim doc As HtmlDocument = WebBrowser1.Document
            Dim activeElement As HtmlElement = doc.ActiveElement
            Dim myLink As String = activeElement.GetAttribute("href")
            Dim targets As String = activeElement.GetAttribute("target")

            If myLink.ToLower.StartsWith("http") = False Then
                WebBrowser1.Stop()
                ' Stops the browser from following the clicked link itself. OpenPage sets
                ' AllowNavigation back to true before it navigates.
                WebBrowser1.AllowNavigation = False
                myLink = myLink.Replace("file:///", "")
                OpenPage(myLink, "0")
            Else
                If myLink.ToLower.EndsWith(".epub") = False Then
                    WebBrowser1.AllowNavigation = False
                    Form1.OpenTheFileToTabPage(myLink, False)
                Else
                    WebBrowser1.Navigate(New Uri(myLink))
                End If
            End If
            gobacknextOn()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Shows the scroll position as "ScrollTop-ScrollHeight", for example "300-2400".
    ''' </summary>
    Public Sub IE_Bodyscroll(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ToolStripLabel2scale.Text = CStr(WebBrowser1.Document.Body.ScrollTop) _
                & "-" & CStr(Me.WebBrowser1.Document.Body.ScrollRectangle.Height)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads the selection by copying it through the system clipboard, which replaces whatever the
    ''' user had on the clipboard.
    ''' </summary>
    Public Sub IE_BodyMouseUp(ByVal sender As Object, ByVal e As EventArgs)

        Try
            If isselfread = False Then Exit Sub
            ' Setting the clipboard to a single space first means that, with nothing selected,
            ' Copy leaves that space in place, and it trims to an empty string instead of
            ' returning older clipboard text.
            My.Computer.Clipboard.SetText(" ")
            Me.WebBrowser1.Document.ExecCommand("Copy", False, Nothing)
            Dim ss As String = My.Computer.Clipboard.GetText()
            ss = ss.Replace(vbCrLf, " ")
            ss = ss.Trim()
            If ss.Length < 0 Then
            End If
            ' This is raised even when the trimmed selection is empty.
            RaiseEvent SelectedText(ss)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Uses the same clipboard method as IE_BodyMouseUp, but falls back to the whole body text when
    ''' nothing is selected. Errors show a message box and return whatever was read so far.
    ''' </summary>
    Public Function GetTheSelectedWords() As String
        Dim ss As String = ""
        Try
            My.Computer.Clipboard.SetText(" ")
            Me.WebBrowser1.Document.ExecCommand("Copy", False, Nothing)
            ss = My.Computer.Clipboard.GetText()
            ss = ss.Replace(vbCrLf, " ")
            ss = ss.Trim()

            If ss.Length <= 0 Then
                ss = WebBrowser1.Document.Body.InnerText()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return ss
    End Function


    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try

            ' FontSize acts only on the current selection, so the whole page is selected first and
            ' unselected afterwards. The sibling menu items below repeat this pattern with sizes 2
            ' to 7.
            Me.WebBrowser1.Document.ExecCommand("SelectAll", False, Nothing)
            Me.WebBrowser1.Document.ExecCommand("FontSize", False, "1")
            Me.WebBrowser1.Document.ExecCommand("Unselect", False, Nothing)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub PtToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PtToolStripMenuItem.Click
        Try

            Me.WebBrowser1.Document.ExecCommand("SelectAll", False, Nothing)
            Me.WebBrowser1.Document.ExecCommand("FontSize", False, "2")
            Me.WebBrowser1.Document.ExecCommand("Unselect", False, Nothing)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub PtToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PtToolStripMenuItem1.Click
        Try

            Me.WebBrowser1.Document.ExecCommand("SelectAll", False, Nothing)
            Me.WebBrowser1.Document.ExecCommand("FontSize", False, "3")
            Me.WebBrowser1.Document.ExecCommand("Unselect", False, Nothing)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub PtToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PtToolStripMenuItem2.Click
        Try

            Me.WebBrowser1.Document.ExecCommand("SelectAll", False, Nothing)
            Me.WebBrowser1.Document.ExecCommand("FontSize", False, "4")
            Me.WebBrowser1.Document.ExecCommand("Unselect", False, Nothing)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub PtToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PtToolStripMenuItem3.Click
        Try

            Me.WebBrowser1.Document.ExecCommand("SelectAll", False, Nothing)
            Me.WebBrowser1.Document.ExecCommand("FontSize", False, "5")
            Me.WebBrowser1.Document.ExecCommand("Unselect", False, Nothing)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub PtToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PtToolStripMenuItem4.Click
        Try

            Me.WebBrowser1.Document.ExecCommand("SelectAll", False, Nothing)
            Me.WebBrowser1.Document.ExecCommand("FontSize", False, "6")
            Me.WebBrowser1.Document.ExecCommand("Unselect", False, Nothing)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub PtToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PtToolStripMenuItem5.Click
        Try

            Me.WebBrowser1.Document.ExecCommand("SelectAll", False, Nothing)
            Me.WebBrowser1.Document.ExecCommand("FontSize", False, "7")
            Me.WebBrowser1.Document.ExecCommand("Unselect", False, Nothing)


        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ' Copies the current selection in WebBrowser1 to the clipboard.
            Me.WebBrowser1.Document.ExecCommand("Copy", False, Nothing)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try

            WebBrowser1.ShowPrintPreviewDialog()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After a Yes answer, deletes the book folder and everything in it. If bookFolderPath is empty
    ''' or missing, Exists is false and nothing happens.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            If System.IO.Directory.Exists(bookFolderPath) = True Then
                Dim response As DialogResult _
                    = CType(MsgBox("Sure you want to remove this ebook from library?" & vbCrLf & bookFolderPath,
                    MsgBoxStyle.YesNo, "ePub Library"), DialogResult)
                If response = DialogResult.Yes Then
                    System.IO.Directory.Delete(bookFolderPath, True)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resolves src the same way OpenPage does, but loads the result into the preview browser
    ''' WebBrowser2.
    ''' </summary>
    Public Sub OpenPagePreview(ByVal src As String, ByVal pageis As String)

        ' Separators are normalised before decoding. For example, "OEBPS/ch%201.xhtml#s2" becomes
        ' "OEBPS\ch 1.xhtml#s2".
        src = src.Replace("/", "\")
        src = HttpUtility.UrlDecode(src)

        Dim origsrc As String = src
        Try
            Dim realpath As String = ""
            Dim realFilePath As String = ""
            Dim ofdir As String = ""
            Dim ofname As String = ""
            Dim ofext As String = ""

            ' A "#" splits the source into a file path and a fragment. For example,
            ' "a\ch1.xhtml#s2" gives file "a\ch1.xhtml" and fragment "#s2".
            If src.IndexOf("#") <> -1 Then
                realpath = GetRealPathLink(src)
                realFilePath = GetRealPath(src)
                ofdir = IO.Path.GetDirectoryName(realFilePath)
                ofname = HttpUtility.UrlDecode(IO.Path.GetFileNameWithoutExtension(realFilePath))
                ofext = IO.Path.GetExtension(realFilePath)
                realFilePath = changeExtension(realFilePath, ofdir, ofname, ofext)
            Else
                realFilePath = src
                ofdir = IO.Path.GetDirectoryName(src)
                ofname = HttpUtility.UrlDecode(IO.Path.GetFileNameWithoutExtension(src))
                ofext = IO.Path.GetExtension(src)
                realFilePath = changeExtension(realFilePath, ofdir, ofname, ofext)
            End If

            WebBrowser2.Refresh()
            ' The fragment is added back after any extension change, giving for example
            ' "a\ch1.htm#s2". A relative path makes the Uri constructor throw, and that error is
            ' swallowed.
            If realpath.Length > 0 Then
                realFilePath += realpath
                WebBrowser2.Navigate(New Uri(realFilePath))
            Else
                WebBrowser2.Navigate(New Uri(realFilePath))
            End If



        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Styles each preview as a thumbnail: smallest font size, 80% zoom, and images resized to 120
    ''' by 120 pixels.
    ''' </summary>
    Private Sub WebBrowser2_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted
        Try
            Me.WebBrowser2.Document.ExecCommand("SelectAll", False, Nothing)
            Me.WebBrowser2.Document.ExecCommand("FontSize", False, "1")
            Me.WebBrowser2.Document.ExecCommand("Unselect", False, Nothing)
        Catch ex As Exception

        End Try

        Try
            Dim body As HtmlElement = WebBrowser2.Document.Body
            body.Style = body.Style & ";zoom:80%"

        Catch ex As Exception

        End Try
        Try
            Dim allbodytags As HtmlElement = WebBrowser1.Document.Body
            Dim getallimgtags As HtmlElementCollection = Me.WebBrowser2.Document.Images

            ' The loop reuses allbodytags as its loop variable, so each image in WebBrowser2 is
            ' resized regardless of the value read from WebBrowser1 above.
            For Each allbodytags In getallimgtags
                allbodytags.SetAttribute("width", "120")
                allbodytags.SetAttribute("Height", "120")
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Main page opener: decodes and splits src, maps the file to a form the browser is given, and
    ''' then navigates WebBrowser1. Any failure is swallowed, leaving the current page and
    ''' currentpath unchanged.
    ''' </summary>
    Public Sub OpenPage(ByVal src As String, ByVal pageis As String)

        src = src.Replace("/", "\")
        src = HttpUtility.UrlDecode(src)

        Dim origsrc As String = src
        Try
            Dim realpath As String = ""
            Dim realFilePath As String = ""
            Dim ofdir As String = ""
            Dim ofname As String = ""
            Dim ofext As String = ""

            If src.IndexOf("#") <> -1 Then
                realpath = GetRealPathLink(src)
                realFilePath = GetRealPath(src)
                ofdir = IO.Path.GetDirectoryName(realFilePath)
                ofname = HttpUtility.UrlDecode(IO.Path.GetFileNameWithoutExtension(realFilePath))
                ofext = IO.Path.GetExtension(realFilePath)
                realFilePath = changeExtension(realFilePath, ofdir, ofname, ofext)
            Else
                realFilePath = src
                ofdir = IO.Path.GetDirectoryName(src)
                ofname = HttpUtility.UrlDecode(IO.Path.GetFileNameWithoutExtension(src))
                ofext = IO.Path.GetExtension(src)
                realFilePath = changeExtension(realFilePath, ofdir, ofname, ofext)
            End If

            ' Navigation is turned back on here because LinkClicked turns it off before calling
            ' this method.
            WebBrowser1.AllowNavigation = True
            WebBrowser1.Refresh()

            If realpath.Length > 0 Then
                realFilePath += realpath
                WebBrowser1.Navigate(New Uri(realFilePath))
            Else
                WebBrowser1.Navigate(New Uri(realFilePath))
            End If
            ' The stored path includes any fragment, so a bookmark returns to the same anchor.
            currentpath = realFilePath

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Paths ending in .htm, .html, .txt, .pdf or .xps are rebuilt from dirsrc, ofname and ofext
    ''' and returned. Any other extension is copied once to a sibling .htm file, and that .htm path
    ''' is returned. For example, dir "C:\b", name "ch1" and ".xhtml" gives "C:\b\ch1.htm".
    ''' </summary>
    Public Function changeExtension(ByVal originalsrc As String, ByVal dirsrc As String, ByVal ofname As String, ByVal ofext As String) As String
        Dim newsrc As String = originalsrc
        Dim dsrc As String = dirsrc & "\" & ofname & ofext
        Dim htmPath As String = dirsrc & "\" & ofname & ".htm"
        Try

            If ofext.ToLower = ".htm" Then
                newsrc = dsrc
            ElseIf ofext.ToLower = ".html" Then
                newsrc = dsrc
            ElseIf ofext.ToLower = ".txt" Then
                newsrc = dsrc
            ElseIf ofext.ToLower = ".pdf" Then
                newsrc = dsrc
            ElseIf ofext.ToLower = ".xps" Then
                newsrc = dsrc
            Else
                ' An existing .htm copy is reused, not refreshed. If the copy fails, the catch
                ' leaves newsrc as originalsrc.
                If IO.File.Exists(htmPath) = False Then
                    System.IO.File.Copy(dsrc, htmPath, True)
                End If
                newsrc = htmPath
            End If

        Catch ex As Exception

        End Try
        Return newsrc
    End Function
    ''' <summary>
    ''' Returns the text before the first "#". With no "#", IndexOf returns -1, Substring throws,
    ''' and the whole src is returned.
    ''' </summary>
    Public Function GetRealPath(ByVal src As String) As String
        Dim newsrc As String = ""
        Try
            Dim pagenostart As Integer = src.IndexOf("#")
            newsrc = src.Substring(0, pagenostart)
        Catch ex As Exception
            newsrc = src
        End Try

        Return newsrc
    End Function
    ''' <summary>
    ''' Returns the text from the first "#" to the end, for example "a.xhtml#p3" gives "#p3". With
    ''' no "#", Substring throws and the result is "".
    ''' </summary>
    Public Function GetRealPathLink(ByVal src As String) As String
        Dim newsrc As String = ""
        Try
            Dim pagenostart As Integer = src.IndexOf("#")
            newsrc = src.Substring(pagenostart, src.Length - pagenostart)
        Catch ex As Exception
            newsrc = ""

        End Try

        Return newsrc
    End Function

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Try
            ' Steps through WebBrowser1's own history. These buttons are visible only after an
            ' in-page link has been followed.
            WebBrowser1.GoBack()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            WebBrowser1.GoForward()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Try
            Dim allbodytags As HtmlElement = WebBrowser1.Document.Body
            ' Appends a zoom declaration to the body style; when the same property appears more
            ' than once, the last one applies. The items below repeat this with 50% to 200%, and a
            ' newly loaded page starts from its own style.
            allbodytags.Style = allbodytags.Style & ";zoom:30%"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Try
            Dim allbodytags As HtmlElement = WebBrowser1.Document.Body
            allbodytags.Style = allbodytags.Style & ";zoom:50%"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Try
            Dim allbodytags As HtmlElement = WebBrowser1.Document.Body
            allbodytags.Style = allbodytags.Style & ";zoom:80%"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Try
            Dim allbodytags As HtmlElement = WebBrowser1.Document.Body
            allbodytags.Style = allbodytags.Style & ";zoom:100%"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Try
            Dim allbodytags As HtmlElement = WebBrowser1.Document.Body
            allbodytags.Style = allbodytags.Style & ";zoom:120%"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Try
            Dim allbodytags As HtmlElement = WebBrowser1.Document.Body
            allbodytags.Style = allbodytags.Style & ";zoom:150%"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Try
            Dim allbodytags As HtmlElement = WebBrowser1.Document.Body
            allbodytags.Style = allbodytags.Style & ";zoom:180%"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Try
            Dim allbodytags As HtmlElement = WebBrowser1.Document.Body
            allbodytags.Style = allbodytags.Style & ";zoom:200%"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        Try
            ' Shows or hides the chapter list panel.
            Select Case SplitContainer1.Panel1Collapsed
                Case False
                    SplitContainer1.Panel1Collapsed = True
                Case True
                    SplitContainer1.Panel1Collapsed = False
                Case Else
            End Select

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Reports whether the page content is shorter than 97% of the browser height. For example,
    ''' height 600 gives a minimum of 582, so content of 500 counts as too small. If the document
    ''' cannot be read, it returns False.
    ''' </summary>
    Public Function checkifthewebareatoosmall() As Boolean
        Dim tooSmall As Boolean = False
        Try
            Dim browserHeight As Integer = WebBrowser1.Height
            Dim contentHeight As Integer = WebBrowser1.Document.Body.ScrollRectangle.Height
            Dim minHeight As Integer = Math.Round(browserHeight - (WebBrowser1.Height * 0.03))
            If contentHeight < minHeight Then
                tooSmall = True
            End If
        Catch ex As Exception

        End Try
        Return tooSmall
    End Function
    ''' <summary>
    ''' Each tick moves the page down by scrollscalespeed pixels. If ScrollTop has not changed since
    ''' the last tick, the page is taken to be stalled at its end. After 2 stalled ticks in a row the
    ''' next page opens. A page shorter than the view cannot scroll at all, so it waits for 20 stalled
    ''' ticks instead. Example: at 1000 ms per tick, a long page turns about 2 s after reaching its
    ''' end and a short page after about 20 s.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            Dim nowpos As Integer = WebBrowser1.Document.Body.ScrollTop
            If nowpos = lastposition Then
                counttonextpage += 1
                ' On a short page nothing happens at the second stalled tick. The count keeps
                ' rising, and the ElseIf branch below turns the page at 20.
                If counttonextpage = 2 Then
                    If checkifthewebareatoosmall() = True Then 'check if the web area too small to scroll?
                    Else
                        counttonextpage = 0
                        gotonextpage()
                    End If
                ElseIf checkifthewebareatoosmall() = True Then
                    If counttonextpage = 20 Then
                        counttonextpage = 0
                        gotonextpage()
                    End If
                End If
            Else
                lastposition = nowpos
                counttonextpage = 0
            End If
            ' The page is scrolled on every tick. At the end of a page, the browser keeps
            ' ScrollTop where it is, which is what the stall check above detects.
            WebBrowser1.Document.Body.ScrollTop = nowpos + scrollscalespeed
            ToolStripLabel2scale.Text = CStr(nowpos) _
                & "-" & CStr(Me.WebBrowser1.Document.Body.ScrollRectangle.Height)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens pagearray(n), where n is the goto box value, and then sets the box to n+1. For
    ''' example, box 3 opens pagearray(3) and becomes 4. An index out of range throws before the box
    ''' changes, so the timer tries again after two more stalled ticks.
    ''' </summary>
    Public Sub gotonextpage()

        Try
            Dim pageSrc As String = "0"
            If CDbl(ToolStripTextBox1Goto.Text) = 0 Then
                pageSrc = pagearray(0).ToString()
            Else
                pageSrc = pagearray(CInt(ToolStripTextBox1Goto.Text)).ToString
            End If
            OpenPage(pageSrc, "0")
            ToolStripTextBox1Goto.Text = CStr(CDbl(ToolStripTextBox1Goto.Text) + 1)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        Try
            ' Starting or stopping auto-scroll also collapses the chapter panel. lastposition is
            ' set to 0, so the first tick at the top of a page counts as one stalled tick.
            SplitContainer1.Panel1Collapsed = True
            Select Case autopagescroll
                Case False
                    ' The timer starts with whatever Interval it already has. A speed chosen while
                    ' scrolling is stopped is only applied through setTimer once scrolling is on.
                    With Timer1
                        .Enabled = True
                        .Start()
                    End With
                    autopagescroll = True
                    ToolStripSplitButton1.Text = "Stop Self Scrolling"
                    lastposition = 0
                    counttonextpage = 0
                    If isselfread = True Then
                        Dim alltextword As String = WebBrowser1.Document.Body.InnerText()
                        RaiseEvent SelectedText(alltextword)
                    End If
                Case True
                    With Timer1
                        .Stop()
                        .Enabled = False
                    End With
                    autopagescroll = False
                    ToolStripSplitButton1.Text = "Self Scrolling"
                    lastposition = 0
                    counttonextpage = 0
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Restarts Timer1 with the new interval, but only while auto-scroll is running. Otherwise it
    ''' does nothing.
    ''' </summary>
    Public Sub setTimer()
        Try
            Select Case autopagescroll
                Case True
                    With Timer1
                        .Stop()
                        .Enabled = False
                        .Interval = scrollspeed
                        .Enabled = True
                        .Start()
                    End With
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Milliseconds per tick. Together with the step size, this sets the reading rate; for
        ' example, 500 ms and 2 px gives 4 px per second.
        scrollspeed = 500
        setTimer()
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        scrollspeed = 1000
        setTimer()
    End Sub

    Private Sub ScrollSpeed2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollSpeed2ToolStripMenuItem.Click
        scrollspeed = 2000
        setTimer()
    End Sub

    Private Sub ScrollSpeed3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollSpeed3ToolStripMenuItem.Click
        scrollspeed = 3000
        setTimer()
    End Sub

    Private Sub ScrollSpeed4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollSpeed4ToolStripMenuItem.Click
        scrollspeed = 4000
        setTimer()
    End Sub

    Private Sub ScrollSpeed5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollSpeed5ToolStripMenuItem.Click
        scrollspeed = 5000
        setTimer()
    End Sub

    Private Sub ScrollSpeed6ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollSpeed6ToolStripMenuItem.Click
        scrollspeed = 6000
        setTimer()
    End Sub

    Private Sub ScrollSpeed7ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollSpeed7ToolStripMenuItem.Click
        scrollspeed = 7000
        setTimer()
    End Sub

    Private Sub ScrollSpeed8ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollSpeed8ToolStripMenuItem.Click
        scrollspeed = 8000
        setTimer()
    End Sub

    Private Sub ScrollSpeed9ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollSpeed9ToolStripMenuItem.Click
        scrollspeed = 9000
        setTimer()
    End Sub

    Private Sub ScrollSpeed10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollSpeed10ToolStripMenuItem.Click

        scrollspeed = 15000
        setTimer()
    End Sub

    Private Sub HelpHowThisWorkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpHowThisWorkToolStripMenuItem.Click
        Try
            Dim getstringbuilder As New System.Text.StringBuilder
            With getstringbuilder
                .AppendLine("How Self Scrolling function:")
                .AppendLine("")
                .AppendLine("1. you have to select the suitable scrolling speed according you reading behavior, scrolling speed from 0 to 10. ")
                .AppendLine("2. Self Scrolling can open next page by itself when lead the end of the page.")
                .AppendLine("3. select the suitable text to speech reading speech according scrolling behavior.")
                .AppendLine("4. you can enable or disable the self read when using Self Scrolling.")
            End With
            ' Replaces the current page's text with the help text. The page content comes back
            ' only when a page is loaded again.
            WebBrowser1.Document.Body.InnerText = getstringbuilder.ToString()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        ' Pixels scrolled per tick. The items below set 2 to 10.
        scrollscalespeed = 1
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        scrollscalespeed = 2
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        scrollscalespeed = 3
    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        scrollscalespeed = 4
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        scrollscalespeed = 5
    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        scrollscalespeed = 6
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        scrollscalespeed = 7
    End Sub

    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        scrollscalespeed = 8
    End Sub

    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        scrollscalespeed = 9
    End Sub

    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click
        scrollscalespeed = 10
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try

            ' Reopens the page for the goto box value n, as pagearray(n-1). A box of 0 gives index
            ' -1, which throws and is swallowed.
            Dim pageSrc As String = pagearray(CInt(CDbl(ToolStripTextBox1Goto.Text) - 1)).ToString
            OpenPage(pageSrc, "0")

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click

        Try
            ' Turns self-read on or off. The flag decides whether page loads, mouse-ups and the
            ' start of auto-scroll raise SelectedText.
            Select Case isselfread

                Case False
                    isselfread = True
                    ToolStripButton8.Text = "Stop Self Read"
                Case True
                    isselfread = False
                    ToolStripButton8.Text = "Enable SelfRead"
                Case Else
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub AddBookmarkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddBookmarkToolStripMenuItem.Click
        Try

            ' The bookmark lives in the book folder. While bookFolderPath is still empty, this is
            ' the root-relative path "\bookmark.txt".
            Dim bookmarkfilename As String = bookFolderPath & "\bookmark.txt"

            ' The offset is read first, so with no page loaded the throw leaves no file open.
            Dim location As Integer = WebBrowser1.Document.Body.ScrollTop
            ' False overwrites any earlier bookmark, so each book keeps only one.
            Dim file As New System.IO.StreamWriter(bookmarkfilename, False)
            file.WriteLine("file=" & currentpath)
            file.WriteLine("location=" & CStr(location))
            file.WriteLine("pageid=" & ToolStripTextBox1Goto.Text)
            file.Flush()
            file.Close()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the bookmark's key=value lines into the resume fields, then opens the saved file.
    ''' WebBrowser1_DocumentCompleted applies the saved scroll offset and page number once that load
    ''' finishes.
    ''' </summary>
    Private Sub ResumeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResumeToolStripMenuItem.Click
        Try

            Dim bookmarkfilename As String = bookFolderPath & "\bookmark.txt"
            Using file As New System.IO.StreamReader(bookmarkfilename)
                While file.Peek >= 0
                    Dim line As String = file.ReadLine
                    If line.StartsWith("file=") Then
                        resumefile = line.Replace("file=", "").Trim()
                    End If
                    If line.StartsWith("location=") Then
                        resumelocation = CInt(line.Replace("location=", "").Trim())
                    End If

                    If line.StartsWith("pageid=") Then
                        resumepageid = CInt(line.Replace("pageid=", "").Trim())
                    End If

                End While
            End Using


            ' The page number is applied to the goto box by the load handler, not by OpenPage. If
            ' the file is missing, the reader throws, nothing opens and the fields stay unchanged.
            OpenPage(resumefile, CStr(resumepageid))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try

            Dim pageSrc As String = "0"
            Dim newPageNo As String = CStr(CDbl(ToolStripTextBox1Goto.Text) - 1)
            ' The box is lowered before the page opens, and the page opened is pagearray(newPageNo -
            ' 1). Example: box 4 becomes 3 and opens pagearray(2).
            If CDbl(newPageNo) > -1 Then
                ToolStripTextBox1Goto.Text = newPageNo
                pageSrc = pagearray(CInt(CDbl(newPageNo) - 1)).ToString()
                OpenPage(pageSrc, "0")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves forward one page and opens pagearray(newPageNo - 1). For example, with a total of 25,
    ''' box 24 opens pagearray(24), while box 25 would give 26, which equals total+1 and is refused.
    ''' </summary>
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        Try
            Dim pageSrc As String = "0"
            Dim newPageNo As String = CStr(CDbl(ToolStripTextBox1Goto.Text) + 1)
            If CDbl(newPageNo) <> CDbl(ToolStripLabel2totalpage.Text) + 1 Then
                ToolStripTextBox1Goto.Text = newPageNo
                pageSrc = pagearray(CInt(CDbl(newPageNo) - 1)).ToString()
                OpenPage(pageSrc, "0")
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
