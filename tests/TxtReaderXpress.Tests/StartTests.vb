Imports TxtReaderXpress

Public Class StartTests
    <Fact>
    Public Sub Form1LoadsToItsEndAndOpensARichTextTab()
        ' Form1 is built and run by ResourceTests.WithForm1, so these checks see the form only
        ' after its Load has finished.
        ResourceTests.WithForm1(Sub(f)
                                    ' Load's last steps: the word list, the language lists and the panels.
                                    Assert.NotEqual(0, f.ListBox1EnglishWord.Items.Count)
                                    Assert.NotEqual(0, f.ToolStripComboBox2GoogleDictionaryLang.Items.Count)
                                    Assert.True(f.Timer_auth.Enabled)
                                    ' Clicking the menu item opens a new tab and selects it; the
                                    ' Tag "rtf" and a RichTextBox as its first control are what
                                    ' mark the tab as rich text.
                                    f.RichTextDocumentToolStripMenuItem1.PerformClick()
                                    Assert.Equal("rtf", f.TabControl1.SelectedTab.Tag)
                                    Assert.IsType(Of RichTextBox)(f.TabControl1.SelectedTab.Controls(0))
                                End Sub)
    End Sub

    <Fact>
    Public Sub StartupLeavesACacheFolderInTheWorkingDirectory()
        ' Each run gets its own folder name (it contains a space), so no folder left from an
        ' earlier run is reused.
        Dim wd As String = Path.Combine(Path.GetTempPath(), "start wd " & Guid.NewGuid.ToString("N"))
        ' The cache folder exists before startup runs, so the final assert shows that startup
        ' leaves an existing cache folder in place.
        Directory.CreateDirectory(Path.Combine(wd, "cache"))
        Dim before As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = wd
        Try
            Dim app As New Global.TxtReaderXpress.My.MyApplication
            ' The startup handler is private, so it is found by reflection and called with the app
            ' as sender and an empty command line.
            GetType(Global.TxtReaderXpress.My.MyApplication).GetMethod("MyApplication_Startup", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                .Invoke(app, {app, New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({}))})
        Finally
            ' Restoring the working directory and clearing the default Form1 in Finally keeps
            ' later tests from starting in the temp folder or reusing the form that startup made.
            Environment.CurrentDirectory = before
            Global.TxtReaderXpress.My.MyProject.Forms.Form1 = Nothing
        End Try
        Assert.True(Directory.Exists(Path.Combine(wd, "cache")))
    End Sub
End Class
