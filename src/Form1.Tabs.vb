' Document tabs and the autocomplete and speech helpers around them, as one part of Form1.
' createTabpage has CreateTabPageClient build a page of the kind chosen from
' TabPageCtrlRichWebPaf, give it a Tag ("rtf", "web", "wpf", "ePubPage", "startpage",
' "wpfflowdocxpage") and wire its events; rich text and web pages get their editor or browser as
' the first child control. Toolbar, listbox and copy handlers later find the active page through
' TabControl1.SelectedIndex, take Controls(0) and branch on Tag, so they depend on that layout.
' Form fields such as RichTextReplaceStart/End, selectTheTextFromBookmark and tabpageID carry
' state between calls, and selected text from the ePub, WPF and docx viewers is spoken through
' WpsToSpeech.
Option Explicit On
Imports System.IO
Imports System.Text
Imports System.Speech.Synthesis
Imports System.Windows.Forms.Integration


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up a word's translation by scanning autocompleteDictionaryDatabase for entries whose
    ''' getdivWord equals the word exactly. With no match, or if the query throws, the result is the
    ''' empty string, which callers treat as "no meaning".
    ''' </summary>
    Function RichAutoCompleteMeaning(ByVal word As String) As String

        Dim r As String = ""
        Try
            Dim results = From dd As DivDictionary In autocompleteDictionaryDatabase _
                          Where dd.getdivWord = word _
                          Select dd

            ' Each match overwrites r, so with duplicate entries for one word the last one found
            ' wins.
            For Each det In results
                r = det.getdivTranslate

            Next
        Catch ex As Exception

        End Try
        Return r
    End Function

    ''' <summary>
    ''' Replaces the range marked by RichTextReplaceStart/RichTextReplaceEnd in the active tab's
    ''' editor with the listbox's selected word. A start of -1 means no range is pending, and both
    ''' fields are reset to -1 afterwards, so a second call does nothing until a new range is
    ''' marked.
    ''' </summary>
    Sub AutoCompleteInsert()
        Try

            If RichTextReplaceStart <> -1 Then


                ' Controls(0) is cast to RichTextBox; on a web or viewer tab the cast throws, the
                ' Catch below swallows it, and nothing is inserted.
                Dim selTabpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
                Dim rteditor As RichTextBox = selTabpage.Controls(0)
                ' With no listbox item selected, SelectedIndex is -1 and Items(-1) throws, which
                ' also ends the method silently.
                Dim selstring As String = ListBox1Autocomplete.Items(ListBox1Autocomplete.SelectedIndex).ToString


                rteditor.SelectionStart = RichTextReplaceStart
                rteditor.SelectionLength = RichTextReplaceEnd
                rteditor.Focus()
                ' A leading or trailing space in the replaced text is kept so the word does not
                ' run into its neighbour: replacing " helo" with "hello" writes " hello". The
                ' leading space is checked first, so only one side is ever kept.
                If rteditor.SelectedText.StartsWith(" ") Then
                    selstring = " " & selstring
                ElseIf rteditor.SelectedText.EndsWith(" ") Then
                    selstring = selstring & " "
                End If
                rteditor.SelectedText = selstring
                RichTextReplaceStart = -1
                RichTextReplaceEnd = -1
            End If

        Catch ex As Exception

        End Try


    End Sub

    Private Sub Button1AutoCompleteInsert_Click(sender As System.Object, e As System.EventArgs) Handles Button1AutoCompleteInsert.Click
        AutoCompleteInsert()
    End Sub
    ''' <summary>
    ''' Shows the keyboard help for the autocomplete list in an information box.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try

            Dim sb As New StringBuilder
            With sb
                .AppendLine("Select the wordlist or dictionary you wanted")
                .AppendLine("1 - Press ins insert key to insert the word.")
                .AppendLine("2 - Press ESC Escape key to insert the word.")
                .AppendLine("")
            End With
            MsgBox(sb.ToString, MsgBoxStyle.Information)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Shows the dictionary meaning of the clicked autocomplete word, clearing the meaning box when
    ''' none is found.
    ''' </summary>
    Private Sub ListBox1Autocomplete_Click(sender As Object, e As EventArgs) Handles ListBox1Autocomplete.Click
        Try
            Dim selTabpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim rteditor As RichTextBox = selTabpage.Controls(0)
            Dim mtext As String = ListBox1Autocomplete.Items(ListBox1Autocomplete.SelectedIndex).ToString
            Dim wordMeaning As String = RichAutoCompleteMeaning(mtext)
            If wordMeaning.Length > 0 Then
                TextBox1AutoCompleteMeaning.Text = wordMeaning
            Else
                TextBox1AutoCompleteMeaning.Text = ""
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' KeyPress handler for an editor. Backspace and Escape cancel spDotNet2's queued speech; then,
    ''' only with typing-and-speak on, a Space speaks the word just finished through
    ''' TypeWhileSpeech2; last, TextBox1MouseKey is kept in step with the word being typed.
    ''' </summary>
    Private Sub RichTextAutoReadWithTypeOld(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs)

        Try

            Select Case e.KeyChar
                Case ChrW(Keys.Back)
                    spDotNet2.SpeakAsyncCancelAll()

                Case ChrW(Keys.Escape)
                    spDotNet2.SpeakAsyncCancelAll()


            End Select

        Catch ex As Exception
        End Try
        ' Speech is cancelled before this check, so Escape stops speaking even with the typing
        ' option off.
        If ToolStripMenuItem1Typingandspeak.Checked = False Then Exit Sub

        Try

            Dim rteditor1 As System.Windows.Forms.RichTextBox = CType(sender, System.Windows.Forms.RichTextBox)
            RichTextBox1Sentence.Text = ""
            ' A caret before the end means the user is editing inside the text, so the sentence
            ' box and OriginalText are cleared.
            If rteditor1.SelectionStart < rteditor1.TextLength Then
                RichTextBox1Sentence.Text = ""
                OriginalText = ""

            End If

            Select Case e.KeyChar
                Case ChrW(Keys.Space)
                    Dim w As String = ""
                    If rteditor1.SelectionStart < rteditor1.TextLength Then
                        ' KeyPress runs before the space is inserted, so the word ends at the
                        ' caret. Text "the cat sat" with the caret after "cat" (index 7) gives t =
                        ' "the cat" and w = "cat". Trim stops trailing spaces from giving an empty
                        ' last word; an empty editor gives w = "".
                        Dim t As String = rteditor1.Text.Substring(0, rteditor1.SelectionStart)
                        Dim sw As String() = t.Trim.Split(New Char() {" "})
                        w = sw(sw.Length - 1)
                    Else
                        Dim sw As String() = rteditor1.Text.Trim.Split(New Char() {" "})
                        w = sw(sw.Length - 1)
                    End If

                    ' With matching on, a word equal to the selected item of ListBox1EnglishWord
                    ' is not spoken; with nothing selected, Items(-1) throws and ShowMessage
                    ' reports it.
                    If SpeakWhenTextMatchDictionaryToolStripMenuItem.Checked = False Then

                        TypeWhileSpeech2(w, 100, 0)

                    Else
                        Dim swd As String = ListBox1EnglishWord.Items(ListBox1EnglishWord.SelectedIndex).ToString
                        If w <> swd Then
                            TypeWhileSpeech2(w, 100, 0)
                        End If
                    End If

            End Select
        Catch ex As Exception
            ShowMessage(ex.Message, "")
        End Try

        Try
            ' TextBox1MouseKey holds the word being typed, only while ListBox1EnglishWord has
            ' items: Space resets it, Tab leaves it, Backspace drops its last character and any
            ' other key is appended.
            If ListBox1EnglishWord.Items.Count > 0 Then

                Select Case e.KeyChar
                    Case ChrW(Keys.Space)
                        TextBox1MouseKey.Text = ""
                    Case ChrW(Keys.Tab)

                    Case ChrW(Keys.Back)
                        If TextBox1MouseKey.TextLength > 0 Then TextBox1MouseKey.Text = TextBox1MouseKey.Text.Remove(TextBox1MouseKey.TextLength - 1, 1)
                    Case Else
                        TextBox1MouseKey.Text &= e.KeyChar

                End Select

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The index, not the item, is copied, so both combo boxes stay on the same voice only while
    ''' they list the same entries in the same order.
    ''' </summary>
    Private Sub ToolStripSpWhileTypeComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ToolStripSpWhileTypeComboBox2.SelectedIndexChanged
        Try
            TTS2ToolStripComboBox2.SelectedIndex = ToolStripSpWhileTypeComboBox2.SelectedIndex

        Catch ex As Exception

        End Try
    End Sub



    Public ReadOnly Property arrayTabPageIndexfree() As Integer
        Get
            ' The first empty slot is returned. With every slot filled, or an empty list, the
            ' slot past the end is returned, so a caller never reuses a filled one.
            For k As Integer = 0 To arrayTabpage.Count - 1 Step 1
                ' For example, slots {a, Nothing, c} give 1, and {a, b} give 2.
                If arrayTabpage(k) Is Nothing Then
                    Return k
                End If
            Next
            Return arrayTabpage.Count

        End Get

    End Property

    ''' <summary>
    ''' A click moves the caret, so both start points restart at the caret, the partly typed word is
    ''' forgotten and FlowLayoutPanel1 is hidden.
    ''' </summary>
    Private Sub Rtf_Click(sender As Object, e As EventArgs)
        Try
            Dim rtb As RichTextBox = CType(sender, RichTextBox)
            Dim selIndex As Integer = rtb.SelectionStart

            If selIndex < rtb.TextLength Then
                TextBox1MouseKey.Text = ""

            End If


            KeyEnterStartPoint = rtb.SelectionStart
            KeySpaceStartPoint = rtb.SelectionStart
            TextBox1MouseKey.Text = ""

            FlowLayoutPanel1.Visible = False

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Asks before opening a link; Process.Start hands the link text to the shell, which opens it
    ''' with its default handler. Failures are swallowed.
    ''' </summary>
    Private Sub Link_Clicked(sender As Object, e As LinkClickedEventArgs)
        Try
            Dim msg As String = "Open the website address?" & vbCrLf & e.LinkText
            Dim results As System.Windows.Forms.DialogResult = MsgBox(msg, MsgBoxStyle.YesNo, "Website Link")
            If results = System.Windows.Forms.DialogResult.Yes Then
                System.Diagnostics.Process.Start(e.LinkText)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Builds a new tab, selects it and, for a rich text tab opened from a bookmark, selects 12
    ''' characters at the stored offset and scrolls there. selectTheTextFromBookmark is reset to 0
    ''' at the end of the Try, so an offset applies only to the next tab, unless an exception skips
    ''' the reset.
    ''' </summary>
    Sub createTabpage(ByVal c As TabPageCtrlRichWebPaf, Optional ByVal sPath As String = "", Optional epubcache As Boolean = False)


        Try
            Dim tp As New TabPage
            CreateTabPageClient(c, tp, sPath, epubcache)


            TabControl1.SelectedTab = tp
            ' Re-reads the selected tab by index; this is the new page only while Controls order
            ' matches the tab order.
            Dim stp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case stp.Tag
                Case "rtf"
                    Dim rdtb As RichTextBox = stp.Controls(0)
                    If selectTheTextFromBookmark > 0 Then
                        rdtb.TabIndex = 0

                        rdtb.Select(selectTheTextFromBookmark, 12)
                        rdtb.ScrollToCaret()
                        SendKeys.Send("{TAB}")
                        SendKeys.Send("{TAB}")
                    End If
            End Select
            selectTheTextFromBookmark = 0
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Copies only when the active tab's first control is not focused: it is focused first and
    ''' Ctrl+C is sent to it through SendKeys. If it already has focus, nothing is sent.
    ''' </summary>
    Public Sub DoActionCopyText()
        Try
            Dim tp As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            If tp.Controls(0).Focused = False Then
                tp.Controls(0).Select()

                SendKeys.Send("^C")
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handles an ePub viewer's title event by renaming whichever tab is selected at that moment,
    ''' which need not be the viewer's own tab.
    ''' </summary>
    Public Sub UpdateEPubTitle(ByVal stitle As String)
        Try
            TabControl1.SelectedTab.Text = stitle
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills tab t according to the kind s. Setting Parent is what adds the page to TabControl1.
    ''' tabpageID grows on every call, including kinds that build nothing, so numbered titles can
    ''' skip: the third call for a rich text page starts as "( 3 ) RichText Document".
    ''' </summary>
    Sub CreateTabPageClient(ByVal s As TabPageCtrlRichWebPaf, ByVal t As TabPage, Optional ByVal sPath As String = "", Optional ByVal epubcache As Boolean = False)
        Try
            tabpageID = tabpageID + 1

            Select Case s

                Case TabPageCtrlRichWebPaf.epubpage
                    With t
                        .Parent = Me.TabControl1
                        .Text = "ePub"
                        .Tag = "ePubPage"
                        .ToolTipText = sPath
                        .ImageIndex = 16
                        .BackColor = Color.White

                    End With

                    ' The ePub viewer gets the path and cache flag, sends selected text to
                    ' WpsToSpeech and its title to UpdateEPubTitle.
                    Dim epubViewer As New ePubPageViewerUserControl
                    With epubViewer
                        .Dock = DockStyle.Fill
                        .OpenEpubFile = sPath
                        .OpenUseCache = epubcache
                        AddHandler epubViewer.SelectedText, AddressOf WpsToSpeech
                        AddHandler epubViewer.sPubTitle, AddressOf UpdateEPubTitle
                    End With

                    t.Controls.Add(epubViewer)

                    SwitchTooboxWebRich(TabPageCtrlRichWebPaf.epubpage)
                    addintoRecentList(sPath)





                Case TabPageCtrlRichWebPaf.startpage

                    With t
                        .Parent = Me.TabControl1
                        .Text = "Start Page"
                        .Tag = "startpage"
                        .ToolTipText = ""
                        .BackColor = Color.White
                    End With


                    CreateStartPageHost(t)
                    SwitchTooboxWebRich(TabPageCtrlRichWebPaf.startpage)


                Case TabPageCtrlRichWebPaf.richtext
                    With t
                        .Parent = Me.TabControl1
                        .Text = "( " & tabpageID & " ) " & "RichText Document"
                        .Tag = "rtf"
                        .ImageIndex = 8
                        .Padding = New Padding(24, 3, 3, 3)
                        .BackColor = Color.White
                    End With

                    Dim rtb As New RichTextBox
                    With rtb
                        ' Parenting the editor first makes it Controls(0), ahead of the label
                        ' added below, as the tab handlers require.
                        .Parent = t
                        .Dock = DockStyle.Fill
                        .AcceptsTab = True
                        .AllowDrop = True
                        .BorderStyle = BorderStyle.None
                        .ContextMenuStrip = ContextMenuStrip1RTFtxt
                        .Multiline = True
                        .WordWrap = True
                        .Font = New Font("Arial", 15)
                        .RightToLeft = Windows.Forms.RightToLeft.Inherit
                    End With

                    ' The path's ending picks the loader: anything ending "rtf" in any case loads
                    ' as RTF, an ending of "x" (such as ".docx") leaves the box empty, and all
                    ' else is read as plain text in the encoding GetTextEncodingFormat detects.
                    If sPath.Length > 0 Then
                        If sPath.ToLower.EndsWith("rtf") Then
                            ' The box's window is made before the text loads: Mono lays the box's
                            ' font over all the text when it makes the window, on the tab's first show.
                            Dim hwnd As IntPtr = rtb.Handle
                            rtb.LoadFile(sPath, RichTextBoxStreamType.RichText)

                        ElseIf sPath.ToLower.EndsWith("x") Then
                        Else

                            Dim textEncoding As Encoding = GetTextEncodingFormat(sPath)
                            ' If ReadToEnd throws, Close is skipped and the outer Catch reports
                            ' the error through ShowMessage.
                            Dim stextreader As New StreamReader(sPath, textEncoding)
                            rtb.Text = stextreader.ReadToEnd
                            stextreader.Close()


                        End If
                        ' A loaded file replaces the numbered title with its file name.
                        t.Text = Path.GetFileName(sPath)
                        t.ToolTipText = sPath
                    Else
                        ' Without a path, the tab is labelled with a random .rtf name in My
                        ' Documents; the dot from GetRandomFileName is removed so the name has one
                        ' extension. No file is written here.
                        Dim sTemptextfile As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & System.IO.Path.GetRandomFileName.Replace(".", "") & ".rtf"
                        t.Text = sTemptextfile
                        t.ToolTipText = sTemptextfile

                    End If
                    SwitchTooboxWebRich(TabPageCtrlRichWebPaf.richtext)
                    addintoRecentList(sPath)
                    AddHandler rtb.LinkClicked, AddressOf Link_Clicked
                    AddHandler rtb.KeyPress, AddressOf RichTextAutoReadWithType
                    AddHandler rtb.KeyUp, AddressOf RichTextAutoText

                    AddHandler rtb.Click, AddressOf Rtf_Click
                    AddHandler rtb.MouseDown, AddressOf RTF_MouseDown
                    AddHandler rtb.DragEnter, AddressOf RichTextBox1_DragEnter
                    AddHandler rtb.DragDrop, AddressOf richTextBox1_DragDrop


                    ' The status label docks at the bottom and is added after the editor, so the
                    ' editor stays first.
                    Dim lbl As New Label
                    With lbl
                        .Text = "      Typing Echo, Text is read as it is typed. Press ESC to Stop."
                        .Dock = DockStyle.Bottom
                        .ImageList = ImageList1

                        .ImageIndex = 15
                        .ImageAlign = ContentAlignment.MiddleLeft
                        .TextAlign = ContentAlignment.MiddleLeft
                    End With
                    t.Controls.Add(lbl)


                Case TabPageCtrlRichWebPaf.webpage
                    With t
                        .Parent = Me.TabControl1
                        .Text = "( " & tabpageID & " ) " & "Web Document"
                        .Tag = "web"
                        .ToolTipText = "about:blank"
                        .ImageIndex = 0
                        .BorderStyle = BorderStyle.FixedSingle
                    End With


                    ' The browser suppresses script error dialogs; without a path it navigates to
                    ' a fixed start address that is also shown in TextBox1sPath.
                    Dim wb As New WebBrowser
                    With wb
                        .Parent = t
                        .Dock = DockStyle.Fill
                        .ScriptErrorsSuppressed = True

                    End With
                    If sPath.Length > 0 Then
                        wb.Navigate(sPath)
                        t.ToolTipText = sPath
                        TextBox1sPath.Text = sPath
                    Else
                        wb.Navigate("http://en.wiktionary.org/wiki/Wiktionary:Main_Page")
                        t.ToolTipText = "http://en.wiktionary.org/wiki/Wiktionary:Main_Page"
                        TextBox1sPath.Text = "http://en.wiktionary.org/wiki/Wiktionary:Main_Page"
                    End If

                    SwitchTooboxWebRich(TabPageCtrlRichWebPaf.webpage)
                    AddHandler wb.DocumentCompleted, AddressOf DocumentCompleted
                    AddHandler wb.NewWindow, AddressOf NewWindow
                    AddHandler wb.ProgressChanged, AddressOf ProgressChanged


                    AddHandler wb.Navigating, AddressOf Navigating
                    AddHandler wb.Navigated, AddressOf Navigated
                    AddHandler wb.StatusTextChanged, AddressOf StatusTextChanged
                    addintoRecentList(sPath)

                ' Null and PDF kinds set nothing on t, so the page is never attached to
                ' TabControl1; only tabpageID changes.
                Case TabPageCtrlRichWebPaf.nullpage

                Case TabPageCtrlRichWebPaf.pdfpage

                Case TabPageCtrlRichWebPaf.wpfpage
                    ' WPF and docx pages take their title from the file name and do their hosting
                    ' in the separate methods below.
                    With t
                        .Parent = Me.TabControl1
                        .Text = "( " & tabpageID & " ) " & Path.GetFileName(sPath)
                        .Tag = "wpf"
                        .ToolTipText = sPath
                        .ImageIndex = 12
                    End With

                    CreateWpfPageHost(t, sPath)

                    addintoRecentList(sPath)

                Case TabPageCtrlRichWebPaf.wpfflowdocxpage
                    With t
                        .Parent = Me.TabControl1
                        .Text = "( " & tabpageID & " ) " & Path.GetFileName(sPath)
                        .Tag = "wpfflowdocxpage"
                        .ToolTipText = sPath
                        .ImageIndex = 12
                    End With

                    CreateDocxPageHost(t, sPath)
                    addintoRecentList(sPath)

                Case Else

            End Select

        Catch ex As Exception
            ShowMessage(ex.Message, "")
        End Try


    End Sub
    ' The WPF parts of CreateTabPageClient stand in methods of their own: under Mono a method that
    ' names a WPF type fails as a whole, and the WinForms tabs must still open there.
    Private Sub CreateStartPageHost(ByVal t As TabPage)
        ' Wraps a WPF StartPage in an ElementHost that fills the tab, then calls setStartUp once
        ' the host has its parent.
        Dim ehs As New ElementHost
        Dim sp As New StartPage
        ehs.Child = sp
        With ehs
            .Dock = DockStyle.Fill

            .Parent = t
            .ContextMenuStrip = Nothing
        End With
        sp.setStartUp()
    End Sub
    Private Sub CreateWpfPageHost(ByVal t As TabPage, ByVal sPath As String)
        ' Hosts a WpfUserControl and opens the document after the host is in the tab. Its handlers
        ' are attached after OpenDocument returns, so events raised while opening are not received
        ' here.
        Dim ehs As New ElementHost
        Dim wpfc As New WpfUserControl
        ehs.Child = wpfc
        With ehs
            .Dock = DockStyle.Fill

        End With

        t.Controls.Add(ehs)
        wpfc.OpenDocument(sPath)
        AddHandler wpfc.TextSelected, AddressOf WpsToSpeech
        AddHandler wpfc.PageViewNo, AddressOf WpsPageViewNo
        AddHandler wpfc.XpsDocPath, AddressOf wpsXpsDocPath
    End Sub
    Private Sub CreateDocxPageHost(ByVal t As TabPage, ByVal sPath As String)
        ' Same hosting for docx files: opens the file, then routes its selected text to
        ' WpsToSpeech.
        Dim ehs As New ElementHost
        Dim wpfc As New docxControl1
        ehs.Child = wpfc
        With ehs
            .Dock = DockStyle.Fill

        End With

        t.Controls.Add(ehs)
        wpfc.openWordDocx(sPath)

        AddHandler wpfc.TextSelected, AddressOf WpsToSpeech
    End Sub
    Private Sub LinkClicked2(ByVal sender As Object, ByVal e As EventArgs)
        ' The document's active element at click time is taken as the clicked link.
        Dim lnk As HtmlElement = WebBrowser1.Document.ActiveElement
        Dim strLink As String = lnk.GetAttribute("href")

        MsgBox("Link Clicked: " & lnk.InnerText & vbCrLf & "Destination: " & strLink)
    End Sub
    Private Sub WebBrowser_NewWindow2(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Cancelling the request keeps the browser from opening pages in a separate window.
        e.Cancel = True


    End Sub
    Private Sub WebBrowser1_DocumentCompleted2(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
        Dim element As HtmlElement
        ' Each completed load attaches LinkClicked to every link in WebBrowser1's current
        ' document.
        For Each element In WebBrowser1.Document.Links
            element.AttachEventHandler("onclick", AddressOf LinkClicked)
        Next
    End Sub
    ''' <summary>
    ''' Runs on a link click in the active tab's browser, not the sender's. Only a target of
    ''' "_blank", in any case, opens the address in a new tab through OpenTheFileToTabPage; a
    ''' missing target reads as "" and matches nothing.
    ''' </summary>
    Private Sub LinkClicked(ByVal sender As Object, ByVal e As EventArgs)
        Try

            Dim selTabpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim browser As WebBrowser = CType(selTabpage.Controls(0), WebBrowser)

            Dim htmlDoc As HtmlDocument = browser.Document
            Dim ahref As HtmlElement = htmlDoc.ActiveElement
            Dim strLink As String = ahref.GetAttribute("href")
            Dim sLinkTarget As String = ahref.GetAttribute("target")
            Select Case sLinkTarget.ToLower
                Case "_blank"
                    OpenTheFileToTabPage(strLink, False)
            End Select
            htmlDoc = Nothing
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "link")
        End Try

    End Sub
    Private Sub WebBrowser_NewWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        e.Cancel = True


    End Sub
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Dim element As HtmlElement
        For Each element In WebBrowser1.Document.Links
            element.AttachEventHandler("onclick", AddressOf LinkClicked)
        Next
    End Sub

    ''' <summary>
    ''' Speaks text passed up from the viewers. It does nothing while ToolStrip1 is disabled and
    ''' cuts off any current speech first. CR/LF pairs become spaces so line breaks do not split the
    ''' spoken text. The voice comes from spDotNetTTs at the combo box's index, and the rate is
    ''' converted from the label's text. A rate outside the synthesizer's -10 to 10 range, or text
    ''' that is not a number, throws and is swallowed. SpeakAsync returns at once.
    ''' </summary>
    Sub WpsToSpeech(ByVal txt As String)
        Try
            If ToolStrip1.Enabled = False Then Exit Sub
            If spDotNet.State = SynthesizerState.Speaking Then spDotNet.SpeakAsyncCancelAll()
            txt = txt.Replace(vbCrLf, " ")
            RichTextBox1Sentence.Text = txt

            spDotNet.SelectVoice(spDotNetTTs.Item(ToolStripSpWhileTypeComboBox2.SelectedIndex).ToString)
            spDotNet.Volume = "100"
            spDotNet.Rate = speedToolStripLabel9.Text
            spDotNet.SpeakAsync(txt)


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reports which mouse button was pressed on a tab page in a message box.
    ''' </summary>
    Sub TabPage_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try

            Select Case e.Button
                Case MouseButtons.Left
                    MsgBox("left")
                Case MouseButtons.Right
                    MsgBox("right")
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Home, Stop and Back act only when the active tab is a web page; other tabs are ignored.
    ''' </summary>
    Private Sub ToolStripButton7_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Try
            Dim selTabpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case selTabpage.Tag
                Case "web"
                    Dim browser As WebBrowser = CType(selTabpage.Controls(0), WebBrowser)
                    browser.GoHome()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        Try
            Dim selTabpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case selTabpage.Tag
                Case "web"
                    Dim browser As WebBrowser = CType(selTabpage.Controls(0), WebBrowser)
                    browser.Stop()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        Try
            Dim selTabpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Select Case selTabpage.Tag
                Case "web"
                    Dim browser As WebBrowser = CType(selTabpage.Controls(0), WebBrowser)
                    browser.GoBack()
            End Select
        Catch ex As Exception

        End Try
    End Sub

End Class
