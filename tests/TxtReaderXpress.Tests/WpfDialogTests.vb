Imports TxtReaderXpress

''' <summary>
''' The WinForms parts of the WPF jobs: the watermark and eBook details dialogs, and the WinForms
''' tabs of CreateTabPageClient, whose WPF parts do not load under Mono.
''' </summary>
Public Class WpfDialogTests

    Private Shared Function NewCacheFolder() As String
        Dim cache As String = Path.Combine(Path.GetTempPath(), "xpscache " & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cache)
        File.WriteAllLines(Path.Combine(cache, "toc.txt"), {"file=" & Path.Combine(cache, "book.xps"), "description=a book"})
        Return cache
    End Function

    <Fact>
    Public Sub WatermarkDialogHandsBackTextAndColour()
        Using d As New CreateWatermarkDialog1
            AddHandler d.Shown, Sub()
                                    d.TextBox1text.Text = "DRAFT"
                                    d.ComboBox1color.SelectedItem = "Blue"
                                    d.OK_Button.PerformClick()
                                End Sub
            Assert.Equal(DialogResult.OK, d.ShowDialog())
            Assert.Equal("DRAFT", d.getwatermarktext)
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
                                    d.Button3close.PerformClick()
                                End Sub
            Assert.Equal(DialogResult.Cancel, d.ShowDialog())
            Assert.Equal("Science", d.getBooksubject)
        End Using
        Assert.Equal({"subject=9", "subjecttext=Science"}, File.ReadAllLines(Path.Combine(cache, "booksubject.txt")))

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

    <Fact>
    Public Sub TextFileOpensInARichTextTabUnderMono()
        Dim textfile As String = Path.Combine(Path.GetTempPath(), "wpf split.txt")
        File.WriteAllText(textfile, "plain words")
        ResourceTests.WithForm1(Sub(f)
                                    f.OpenTheFileToTabPage(textfile)
                                    Dim tp As TabPage = f.TabControl1.SelectedTab
                                    Assert.Equal("rtf", tp.Tag)
                                    Assert.Equal("plain words", DirectCast(tp.Controls(0), RichTextBox).Text)
                                End Sub)
    End Sub
End Class
