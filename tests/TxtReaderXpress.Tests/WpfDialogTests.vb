Imports TxtReaderXpress

''' <summary>
''' The WinForms parts of the WPF jobs: the watermark, paper size and eBook details dialogs, the
''' library's ePub tile, and the WinForms tabs of CreateTabPageClient, whose WPF parts do not load
''' under Mono.
''' </summary>
Public Class WpfDialogTests

    Private Shared Function NewCacheFolder() As String
        ' Each cache folder is unique. Its toc.txt has a file= line pointing at book.xps inside
        ' the folder and a description= line.
        Dim cache As String = Path.Combine(Path.GetTempPath(), "xpscache " & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cache)
        File.WriteAllLines(Path.Combine(cache, "toc.txt"), {"file=" & Path.Combine(cache, "book.xps"), "description=a book"})
        Return cache
    End Function

    <Fact>
    Public Sub WatermarkDialogHandsBackTextAndColour()
        Using d As New CreateWatermarkDialog1
            ' The Shown handler fills the fields and clicks OK, so ShowDialog returns without user
            ' input. The getters are read after the dialog closes but before Using disposes it.
            AddHandler d.Shown, Sub()
                                    d.TextBox1text.Text = "DRAFT"
                                    d.ComboBox1color.SelectedItem = "Blue"
                                    d.OK_Button.PerformClick()
                                End Sub
            Assert.Equal(DialogResult.OK, d.ShowDialog())
            Assert.Equal("DRAFT", d.getwatermarktext)
            ' Colours are compared with ToArgb because Color equality also compares names, so a
            ' named colour and an ARGB colour of the same value would not be equal.
            Assert.Equal(System.Drawing.Color.Blue.ToArgb, d.getcolor.ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub ChangedCategoryIsWrittenAndTheXpsTileReadsIt()
        Dim cache As String = NewCacheFolder()
        Using d As New eBookDetailsDialog1
            d.setBookType = "xps"
            d.setTitle = "book"
            d.setCachepath = cache
            AddHandler d.Shown, Sub()
                                    d.ComboBox1subject.Text = "Science"
                                    ' The close button ends the dialog with Cancel, yet the
                                    ' changed subject is still written to booksubject.txt as two
                                    ' lines, a subject= number and a subjecttext= name.
                                    d.Button3close.PerformClick()
                                End Sub
            Assert.Equal(DialogResult.Cancel, d.ShowDialog())
            Assert.Equal("Science", d.getBooksubject)
        End Using
        Assert.Equal({"subject=9", "subjecttext=Science"}, File.ReadAllLines(Path.Combine(cache, "booksubject.txt")))

        ' The tile is given the same cache folder. Showing it in a host form and pumping messages
        ' lets it load, and its xpsbuttondetails event hands back the category read from that
        ' file. Disposing the host closes the form.
        Dim tile As New xpsLibraryButtonUserControl1
        tile.SetXpsCachePath = cache
        Dim category As String = Nothing
        AddHandler tile.xpsbuttondetails, Sub(p, c) category = c
        Using host As New Form
            host.Controls.Add(tile)
            host.Show()
            Application.DoEvents()
        End Using
        Assert.Equal("Science", category)
    End Sub

    <Fact>
    Public Sub StoredCategoryIsShownAndNotWrittenAgainOnRead()
        Dim cache As String = NewCacheFolder()
        Dim subjectfile As String = Path.Combine(cache, "booksubject.txt")
        ' A stored "History" subject must appear in the combo box when the dialog opens. The read
        ' button closes the dialog with OK, getBooksubject stays "", and an unchanged write time
        ' shows the file was not rewritten.
        File.WriteAllLines(subjectfile, {"subject=7", "subjecttext=History"})
        Dim before As Date = File.GetLastWriteTimeUtc(subjectfile)
        Dim shown As String = Nothing
        Using d As New eBookDetailsDialog1
            d.setCachepath = cache
            AddHandler d.Shown, Sub()
                                    shown = d.ComboBox1subject.Text
                                    d.Button1read.PerformClick()
                                End Sub
            Assert.Equal(DialogResult.OK, d.ShowDialog())
            Assert.Equal("", d.getBooksubject)
        End Using
        Assert.Equal("History", shown)
        Assert.Equal(before, File.GetLastWriteTimeUtc(subjectfile))
    End Sub

    ''' <summary>Clicks the control as a mouse click does, whether or not its form is shown.</summary>
    Private Shared Sub Click(ByVal c As Control)
        ' Raising the protected OnClick by reflection works even when the control is not visible
        ' and its form was never shown.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>The text of Mono's message box.</summary>
    Private Shared Function MessageText(ByVal m As Form) As String
        ' The text is read by reflection from the private msgbox_text field, so this depends on
        ' that field existing in Mono's message box form.
        Return CStr(m.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m))
    End Function

    <Fact>
    Public Sub PaperSizeDialogTakesOKOnlyWithNumbers()
        ' The dialog is driven without being shown.
        Dim message As String = Nothing
        Using d As New ChangeXPSpaperSizeDialog1
            ' "wide" is not a number, so OK shows the message and leaves DialogResult at None,
            ' which keeps the dialog open. Once the width is "600", OK sets DialogResult to OK,
            ' and the getters return 600 and 842.
            d.TextBox1width.Text = "wide"
            d.TextBox1height.Text = "842"
            ResourceTests.Answer(Sub(m)
                                     message = MessageText(m)
                                     m.Close()
                                 End Sub)
            Click(d.OK_Button)
            Assert.Equal("The width and height must be numbers.", message)
            Assert.Equal(DialogResult.None, d.DialogResult)
            d.TextBox1width.Text = "600"
            Click(d.OK_Button)
            Assert.Equal(DialogResult.OK, d.DialogResult)
            Assert.Equal(600, d.Getwidth)
            Assert.Equal(842, d.Getheight)
        End Using
    End Sub

    ''' <summary>An unpacked ePub book folder with its container and package files.</summary>
    Private Shared Function NewEpubFolder() As String
        ' The folder is unique per call. container.xml points at OEBPS/content.opf, and that
        ' file's dc:title is "Small Book".
        Dim book As String = Path.Combine(Path.GetTempPath(), "epubbook " & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(book, "META-INF"))
        Directory.CreateDirectory(Path.Combine(book, "OEBPS"))
        File.WriteAllText(Path.Combine(book, "META-INF", "container.xml"), "<container xmlns=""urn:oasis:names:tc:opendocument:xmlns:container""><rootfiles><rootfile full-path=""OEBPS/content.opf""/></rootfiles></container>")
        File.WriteAllText(Path.Combine(book, "OEBPS", "content.opf"), "<package xmlns=""http://www.idpf.org/2007/opf"" xmlns:dc=""http://purl.org/dc/elements/1.1/""><metadata><dc:title>Small Book</dc:title></metadata><manifest/></package>")
        Return book
    End Function

    <Fact>
    Public Sub EpubTileReadsTheBookAndLeavesItsFilesClosed()
        Dim book As String = NewEpubFolder()
        Dim tile As New ePubLibraryUserControl1
        tile.openEpubdocument(book)
        Assert.Equal("Small Book", tile.Label1title.Text)
        For Each f As String In {Path.Combine(book, "META-INF", "container.xml"), Path.Combine(book, "OEBPS", "content.opf")}
            ' Opening a file with FileShare.None throws while any other handle to it is still
            ' open, so each open succeeding shows that the tile has closed both files.
            File.Open(f, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
        Next
        tile.Dispose()
    End Sub

    <Fact>
    Public Sub EpubTileSaysWhenItsBookCannotBeRemoved()
        Dim book As String = NewEpubFolder()
        Dim message As String = Nothing
        Using host As New Form
            Dim tile As New ePubLibraryUserControl1
            tile.openEpubdocument(book)
            host.Controls.Add(tile)
            host.Show()
            ' The folder went from the disk after the library was listed.
            Directory.Delete(book, True)
            ' The three Answer calls nest: the details dialog, then a yes/no box pressed with Yes,
            ' then the message box whose text is kept. Each handler sets up the next answer before
            ' the click that opens the next box. Because the folder is already deleted, the
            ' removal fails and the tile is not disposed.
            ResourceTests.Answer(Sub(d)
                                     ResourceTests.Answer(Sub(yesno)
                                                              ResourceTests.Answer(Sub(m)
                                                                                       message = MessageText(m)
                                                                                       m.Close()
                                                                                   End Sub)
                                                              ResourceTests.Press(yesno, "Yes")
                                                          End Sub)
                                     DirectCast(d, eBookDetailsDialog1).Button2remove.PerformClick()
                                 End Sub)
            ' Clicking the tile's SplitContainer2.Panel1 opens the details dialog that the answers
            ' above handle.
            Click(tile.SplitContainer2.Panel1)
            Assert.StartsWith("sorry, the ePub eBook could not be removed.", message)
            Assert.False(tile.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub TextFileOpensInARichTextTabUnderMono()
        Dim textfile As String = Path.Combine(Path.GetTempPath(), "wpf split.txt")
        File.WriteAllText(textfile, "plain words")
        ResourceTests.WithForm1(Sub(f)
                                    ' A plain .txt file opened through OpenTheFileToTabPage lands
                                    ' in a rich-text tab (Tag "rtf") that holds its text
                                    ' unchanged.
                                    f.OpenTheFileToTabPage(textfile)
                                    Dim tp As TabPage = f.TabControl1.SelectedTab
                                    Assert.Equal("rtf", tp.Tag)
                                    Assert.Equal("plain words", DirectCast(tp.Controls(0), RichTextBox).Text)
                                End Sub)
    End Sub
End Class
