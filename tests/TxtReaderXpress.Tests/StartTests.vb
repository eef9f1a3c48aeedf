Imports TxtReaderXpress

Public Class StartTests
    <Fact>
    Public Sub Form1LoadsToItsEndAndOpensARichTextTab()
        ResourceTests.WithForm1(Sub(f)
                                    ' Load's last steps: the word list, the language lists and the panels.
                                    Assert.NotEqual(0, f.ListBox1EnglishWord.Items.Count)
                                    Assert.NotEqual(0, f.ToolStripComboBox2GoogleDictionaryLang.Items.Count)
                                    Assert.True(f.Timer_auth.Enabled)
                                    f.RichTextDocumentToolStripMenuItem1.PerformClick()
                                    Assert.Equal("rtf", f.TabControl1.SelectedTab.Tag)
                                    Assert.IsType(Of RichTextBox)(f.TabControl1.SelectedTab.Controls(0))
                                End Sub)
    End Sub
End Class
