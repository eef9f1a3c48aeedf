Imports System.Linq
Imports System.Reflection
Imports System.Text
Imports TxtReaderXpress

''' <summary>
''' Rich-text and plain-text documents in Form1's tabs: open, new, close, switch, save, edit,
''' find, word count, print (to CUPS' PDF printer), bookmarks, recent files, the reading area and
''' the typing-speed readout.
''' </summary>
Public Class DocumentTests

    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath, "doctests")

    ''' <summary>A new file in the test folder holding the given bytes.</summary>
    Private Shared Function NewFile(ByVal name As String, ByVal bytes As Byte()) As String
        Directory.CreateDirectory(Folder)
        Dim p As String = Path.Combine(Folder, name)
        File.WriteAllBytes(p, bytes)
        Return p
    End Function

    ''' <summary>Starts Form1 behind its trial check (answered with Cancel, the demo) and runs the job.</summary>
    Private Shared Sub WithForm1(ByVal job As Action(Of Form1))
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    For Each d In Application.OpenForms.OfType(Of demo_startup)().ToList
                                        If d.Visible Then d.Cancel_Button.PerformClick()
                                    Next
                                End Sub
        answer.Start()
        Try
            ResourceTests.WithForm1(Sub(f)
                                        WaitFor(Function() f.Timer_demo.Enabled)
                                        job(f)
                                    End Sub)
        Finally
            answer.Dispose()
        End Try
    End Sub

    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim until As Date = Date.Now.AddSeconds(20)
        Do Until condition() OrElse Date.Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Function Doc(ByVal f As Form1) As RichTextBox
        Return DirectCast(f.TabControl1.SelectedTab.Controls(0), RichTextBox)
    End Function

    ''' <summary>Clicks the item and answers Mono's file dialog with the path.</summary>
    Private Shared Sub ThroughFileDialog(ByVal item As ToolStripItem, ByVal file As String, ByVal button As String)
        ResourceTests.Answer(Sub(d)
                                 d.Controls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                 ResourceTests.Press(d, button)
                             End Sub)
        item.PerformClick()
    End Sub

    ''' <summary>Clicks the item and returns the text of the message box it shows.</summary>
    Private Shared Function MessageOf(ByVal item As ToolStripItem) As String
        Dim text As String = Nothing
        ResourceTests.Answer(Sub(d)
                                 text = CStr(d.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d))
                                 d.Close()
                             End Sub)
        item.PerformClick()
        Return text
    End Function

    <Fact>
    Public Sub NewOpenSwitchAndCloseTabs()
        Dim txt As String = NewFile("tabs.txt", Encoding.Default.GetBytes("plain words"))
        WithForm1(Sub(f)
                      f.RichTextDocumentToolStripMenuItem1.PerformClick()
                      Dim untitled As TabPage = f.TabControl1.SelectedTab
                      Assert.Equal("rtf", untitled.Tag)
                      ThroughFileDialog(f.OpenDocToolStripMenuItem6, txt, "Open")
                      Assert.Equal(txt, f.TabControl1.SelectedTab.ToolTipText)
                      Assert.Equal("plain words", Doc(f).Text)
                      Dim tabs As Integer = f.TabControl1.TabCount
                      f.TabControl1.SelectedTab = untitled
                      Assert.Equal(untitled.ToolTipText, f.TextBox1sPath.Text)
                      ' Closing the selected tab shows the first one, then the file's tab once the first goes.
                      f.TabControl1.ContextMenuStrip.Items(0).PerformClick()
                      Assert.Equal(tabs - 1, f.TabControl1.TabCount)
                      Assert.DoesNotContain(untitled, f.TabControl1.TabPages.Cast(Of TabPage))
                      Assert.Equal(0, f.TabControl1.SelectedIndex)
                      f.ToolStripButton8.PerformClick()
                      Assert.Equal(tabs - 2, f.TabControl1.TabCount)
                      Assert.True(f.TabControl1.SelectedTab.Visible)
                      Assert.Equal(txt, f.TextBox1sPath.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub TextFilesAreReadByTheirBomOrTheChosenCodePage()
        Dim utf16 As String = NewFile("utf16.txt", Encoding.Unicode.GetPreamble.Concat(Encoding.Unicode.GetBytes("Grüße привет")).ToArray)
        Dim plain As String = NewFile("default.txt", Encoding.Default.GetBytes("Grüße"))
        Dim cp1251 As String = NewFile("cp1251.txt", Encoding.GetEncoding(1251).GetBytes("привет мир"))
        WithForm1(Sub(f)
                      f.OpenTheFileToTabPage(utf16)
                      Assert.Equal("Grüße привет", Doc(f).Text)
                      f.OpenTheFileToTabPage(plain)
                      Assert.Equal("Grüße", Doc(f).Text)
                      f.EncodingListToolStripComboBox2.SelectedItem = Encoding.GetEncodings.First(Function(e) e.CodePage = 1251).DisplayName
                      f.OpenTheFileToTabPage(cp1251)
                      Assert.Equal("привет мир", Doc(f).Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTxtAsPlainTextAndRtfAsRichText()
        Dim txt As String = NewFile("save.txt", Encoding.Unicode.GetPreamble.Concat(Encoding.Unicode.GetBytes("Grüße" & vbLf & "second line")).ToArray)
        Dim rtf As String = NewFile("save.rtf", Encoding.ASCII.GetBytes("{\rtf1\ansi Hello rich world\par}"))
        Dim saveAs As String = Path.Combine(Folder, "saved as.rtf")
        File.Delete(saveAs)
        WithForm1(Sub(f)
                      f.OpenTheFileToTabPage(txt)
                      Doc(f).AppendText(" edited")
                      f.ToolStripButton2RtfSave.PerformClick()
                      f.OpenTheFileToTabPage(rtf)
                      Doc(f).Select(6, 4)
                      f.BoldToolStripMenuItem.PerformClick()
                      f.ToolStripButton2RtfSave.PerformClick()
                      ThroughFileDialog(f.QuickSaveToolStripMenuItem, saveAs, "Save")
                      Assert.Equal(saveAs, f.TabControl1.SelectedTab.ToolTipText)
                      f.OpenTheFileToTabPage(txt)
                      Assert.Equal("Grüße" & vbLf & "second line edited", Doc(f).Text.TrimEnd)
                      For Each saved In {rtf, saveAs}
                          Assert.StartsWith("{\rtf", File.ReadAllText(saved))
                          f.OpenTheFileToTabPage(saved)
                          Assert.Equal("Hello rich world", Doc(f).Text.TrimEnd)
                          Doc(f).Select(7, 2)
                          Assert.True(Doc(f).SelectionFont.Bold)
                      Next
                  End Sub)
    End Sub

    <Fact>
    Public Sub EditAndFormatCommandsChangeTheSelection()
        WithForm1(Sub(f)
                      f.RichTextDocumentToolStripMenuItem1.PerformClick()
                      Dim rtb As RichTextBox = Doc(f)
                      rtb.Text = "one two three"
                      rtb.Select(4, 3)
                      f.BoldToolStripMenuItem.PerformClick()
                      Assert.True(rtb.SelectionFont.Bold)
                      f.ItalicToolStripMenuItem.PerformClick()
                      Assert.True(rtb.SelectionFont.Italic)
                      f.ColorDialog1.Color = Color.Red
                      ResourceTests.Answer(Sub(d) ResourceTests.Press(d, "OK"))
                      f.ColorToolStripMenuItem.PerformClick()
                      Assert.Equal(Color.Red.ToArgb, rtb.SelectionColor.ToArgb)
                      f.ToolStripButton11.PerformClick()
                      Assert.Equal("one  three", rtb.Text)
                      rtb.Select(0, 0)
                      f.ToolStripButton14.PerformClick()
                      Assert.Equal("twoone  three", rtb.Text)
                      f.WordWrapToolStripMenuItem.PerformClick()
                      Assert.Equal(f.WordWrapToolStripMenuItem.Checked, rtb.WordWrap)
                      rtb.Select(rtb.TextLength, 0)
                      f.ToolStripMenuItem9Date.PerformClick()
                      Assert.EndsWith(Today.ToShortDateString, rtb.Text)
                      f.SelectAllToolStripMenuItem.PerformClick()
                      Assert.Equal(rtb.TextLength, rtb.SelectionLength)
                      f.ClearAllTextToolStripMenuItem.PerformClick()
                      Assert.Equal("", rtb.Text)
                      Dim drop As New DragEventArgs(New DataObject("dropped"), 0, 0, 0, DragDropEffects.Move, DragDropEffects.None)
                      GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(rtb, {drop})
                      Assert.Equal("dropped", rtb.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub FindWalksThroughTheMatchesAndWrapsToTheTop()
        WithForm1(Sub(f)
                      f.RichTextDocumentToolStripMenuItem1.PerformClick()
                      Dim shortDoc As TabPage = f.TabControl1.SelectedTab
                      Doc(f).Text = "a cat"
                      f.RichTextDocumentToolStripMenuItem1.PerformClick()
                      Dim rtb As RichTextBox = Doc(f)
                      rtb.Text = "cat dog cat concat cat"
                      f.ToolStripTextBox1findtext.Text = "cat"
                      For Each expected In {0, 8, 19, 0}
                          f.ToolStripSplitButton1Findrtftext.PerformButtonClick()
                          Assert.Equal(expected, rtb.SelectionStart)
                          Assert.Equal("cat", rtb.SelectedText)
                      Next
                      f.ToolStripSplitButton1Findrtftext.PerformButtonClick()
                      f.ToolStripSplitButton1Findrtftext.PerformButtonClick()
                      ' From past the end of the shorter document the search starts at its top.
                      f.TabControl1.SelectedTab = shortDoc
                      f.ToolStripSplitButton1Findrtftext.PerformButtonClick()
                      Assert.Equal(2, Doc(f).SelectionStart)
                      Assert.Equal("cat", Doc(f).SelectedText)
                  End Sub)
    End Sub

    <Fact>
    Public Sub WordCountCountsWordsAndLetters()
        WithForm1(Sub(f)
                      f.RichTextDocumentToolStripMenuItem1.PerformClick()
                      Assert.Equal("Word : 0" & vbCrLf & "Letter : 0", MessageOf(f.WordsCountToolStripMenuItem))
                      Doc(f).Text = "ab cd" & vbLf & "efg" & vbTab & "h  "
                      Assert.Equal("Word : 4" & vbCrLf & "Letter : 8", MessageOf(f.WordsCountToolStripMenuItem))
                  End Sub)
    End Sub

    <Fact>
    Public Sub PrintLandsInThePdfPrinterAndPreviewShowsThePages()
        Dim pdfFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim before As String() = If(Directory.Exists(pdfFolder), Directory.GetFiles(pdfFolder), {})
        WithForm1(Sub(f)
                      f.RichTextDocumentToolStripMenuItem1.PerformClick()
                      Doc(f).Text = "Printed by TxtReaderXpress"
                      Dim pages As Integer = 0
                      AddHandler f.PrintDocument1.PrintPage, Sub() pages += 1
                      ResourceTests.Answer(Sub(d) d.Close())
                      f.PrintPreviewToolStripMenuItem.PerformClick()
                      Assert.Equal(1, pages)
                      ResourceTests.Answer(Sub(d) ResourceTests.Press(d, "OK"))
                      f.PrintToolStripMenuItem.PerformClick()
                      f.PrintFormToolStripMenuItem.PerformClick()
                      Assert.Equal(2, pages)
                  End Sub)
        ' cups-pdf writes the PDF into ~/PDF a moment after the job is sent.
        Dim text As String = ""
        WaitFor(Function()
                    Threading.Thread.Sleep(200)
                    For Each pdf In If(Directory.Exists(pdfFolder), Directory.GetFiles(pdfFolder, "*.pdf").Except(before), {})
                        Dim p As New Process With {.StartInfo = New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}}
                        p.Start()
                        text &= p.StandardOutput.ReadToEnd
                    Next
                    Return text.Contains("Printed")
                End Function)
        Assert.Contains("Printed by TxtReaderXpress", text)
    End Sub

    <Fact>
    Public Sub PrintAndPreviewOnATabWithoutRichTextPrintNothing()
        WithForm1(Sub(f)
                      Dim pages As Integer = 0
                      AddHandler f.PrintDocument1.PrintPage, Sub() pages += 1
                      ' The start page holds no rich text box.
                      f.TabControl1.SelectedIndex = 0
                      f.PrintFormToolStripMenuItem.PerformClick()
                      f.PrintPreviewToolStripMenuItem.PerformClick()
                      Assert.Equal(0, pages)
                  End Sub)
    End Sub

    <Fact>
    Public Sub PrintAfterThePreviewPrintsTheText()
        WithForm1(Sub(f)
                      f.RichTextDocumentToolStripMenuItem1.PerformClick()
                      Doc(f).Text = "Printed from the preview"
                      ResourceTests.Answer(Sub(d) d.Close())
                      f.PrintPreviewToolStripMenuItem.PerformClick()
                      ' The preview window's Print button prints the document again (Mono's button
                      ' does nothing, so the print is started here); its page is kept as a picture.
                      Dim printed As New Drawing.Printing.PreviewPrintController
                      f.PrintDocument1.PrintController = printed
                      f.PrintDocument1.Print()
                      Dim page As New Bitmap(printed.GetPreviewPageInfo()(0).Image)
                      Dim inked As Boolean = False
                      For x As Integer = 100 To 400
                          For y As Integer = 100 To 130
                              Dim c As Color = page.GetPixel(x, y)
                              If c.A > 0 AndAlso c.R < 128 Then inked = True
                          Next
                      Next
                      Assert.True(inked)
                  End Sub)
    End Sub

    <Fact>
    Public Sub UpperCaseExtensionsOpenAndSave()
        Dim txt As String = NewFile("UPPER.TXT", Encoding.Default.GetBytes("loud words"))
        WithForm1(Sub(f)
                      f.OpenTheFileToTabPage(txt)
                      Assert.Equal(txt, f.TabControl1.SelectedTab.ToolTipText)
                      Assert.Equal("loud words", Doc(f).Text)
                      Doc(f).AppendText(" saved")
                      f.ToolStripButton2RtfSave.PerformClick()
                  End Sub)
        Assert.Equal("loud words saved", File.ReadAllText(txt))
    End Sub

    <Fact>
    Public Sub SaveToALockedFileSaysSo()
        Dim txt As String = NewFile("locked.txt", Encoding.Default.GetBytes("kept"))
        WithForm1(Sub(f)
                      f.OpenTheFileToTabPage(txt)
                      Doc(f).AppendText(" edited")
                      Using lock As New FileStream(txt, FileMode.Open, FileAccess.Read, FileShare.None)
                          Assert.Contains("locked.txt", MessageOf(f.ToolStripButton2RtfSave))
                      End Using
                  End Sub)
    End Sub

    <Fact>
    Public Sub FreeTabSlotIsTheFirstEmptyOne()
        WithForm1(Sub(f)
                      Dim slots As New ArrayList From {New TabPage, Nothing, New TabPage}
                      GetType(Form1).GetField("arrayTabpage", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, slots)
                      Assert.Equal(1, f.arrayTabPageIndexfree)
                      slots(1) = New TabPage
                      Assert.Equal(3, f.arrayTabPageIndexfree)
                  End Sub)
    End Sub

    <Fact>
    Public Sub BookmarkResumesAndOpensFromTheFolderManager()
        Dim rtf As String = NewFile("bookmarked.rtf", Encoding.ASCII.GetBytes("{\rtf1\ansi Chapter one. The place to come back to.\par}"))
        Dim marks As String = Path.Combine(Application.StartupPath, "bookmark")
        If Directory.Exists(marks) Then Directory.Delete(marks, True)
        WithForm1(Sub(f)
                      f.OpenTheFileToTabPage(rtf)
                      Doc(f).Select(17, 0)
                      f.AddBookmarkToolStripMenuItem.PerformClick()
                      Assert.Contains("bookmarkid=17", File.ReadAllText(Path.Combine(Application.StartupPath, "rtfbookmark", "bookmarked", "bookmark.txt")))
                      Doc(f).Select(0, 0)
                      f.ResumeToolStripMenuItem.PerformClick()
                      Assert.Equal(17, Doc(f).SelectionStart)
                      ' The dated bookmark: Folder Manager, Bookmark, its day folder, then the document's entry.
                      f.ToolStripButton6.PerformClick()
                      Dim n As TreeNode = f.TreeView1FolderManager.Nodes.Cast(Of TreeNode).First(Function(r) CStr(r.Tag) = "Bookmark")
                      For Each i In {0, 1}
                          f.TreeView1FolderManager.SelectedNode = n
                          n = n.Nodes(i)
                      Next
                      Assert.Equal("bookmarked.rtf", n.Text)
                      Dim tabs As Integer = f.TabControl1.TabCount
                      f.TreeView1FolderManager.SelectedNode = n
                      Assert.Equal(tabs + 1, f.TabControl1.TabCount)
                      Assert.Equal(rtf, f.TabControl1.SelectedTab.ToolTipText)
                      Assert.Equal(17, Doc(f).SelectionStart)
                  End Sub)
    End Sub

    <Fact>
    Public Sub OpenedFilesGoIntoTheRecentLog()
        Dim txt As String = NewFile("recent " & Path.GetRandomFileName & ".txt", Encoding.Default.GetBytes("x"))
        WithForm1(Sub(f)
                      f.OpenTheFileToTabPage(txt)
                      Assert.Equal(txt, File.ReadAllLines(Path.Combine(Application.StartupPath, "recent.log")).Last)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ReadingAreaTogglesAndTypingSpeedIsShownOnRichTextTabs()
        WithForm1(Sub(f)
                      Dim shown As Boolean = f.ToolStripMenuItem1.Checked
                      f.ToolStripMenuItem1.PerformClick()
                      Assert.NotEqual(shown, f.ToolStripMenuItem1.Checked)
                      Assert.Equal(If(shown, 0, 80), f.TableLayoutPanel2.RowStyles(1).Height)
                      f.ToolStripMenuItem1.PerformClick()
                      Assert.Equal(shown, f.ToolStripMenuItem1.Checked)
                      ' The start page stops the readout; a rich-text tab starts it again.
                      f.RichTextDocumentToolStripMenuItem1.PerformClick()
                      Dim rtb As RichTextBox = Doc(f)
                      rtb.Text = "abc"
                      f.TabControl1.SelectedIndex = 0
                      Assert.False(f.Timer1TypingSpeed.Enabled)
                      f.Timer1TypingSpeed.Interval = 200
                      f.TabControl1.SelectedTab = rtb.Parent
                      WaitFor(Function() f.ToolStripLabel7StatueText.Text = "0char/min")
                      rtb.AppendText("defgh")
                      WaitFor(Function() f.ToolStripLabel7StatueText.Text = "5char/min")
                      Assert.Equal("5char/min", f.ToolStripLabel7StatueText.Text)
                  End Sub)
    End Sub

End Class
