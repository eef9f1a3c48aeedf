Imports TxtReaderXpress

''' <summary>
''' Form1's designer layout that the code relies on.
''' </summary>
Public Class DesignerTests

    <Fact>
    Public Sub CopySelectedTextTakesTheWordFromTheListOfTheSelectedWordTab()
        ResourceTests.WithForm1(Sub(f)
                                    Dim lists As ListBox() = {f.ListBox1EnglishWord, f.ListBox1WordPrediction, f.ListBox1GuessWords}
                                    For i As Integer = 0 To 2
                                        lists(i).DataSource = Nothing
                                        lists(i).Items.Clear()
                                        lists(i).Items.Add("word" & i)
                                        lists(i).SelectedIndex = 0
                                    Next
                                    For i As Integer = 0 To 2
                                        ' The user picks the page that shows list i.
                                        Dim page As Control = lists(i)
                                        Do Until TypeOf page Is TabPage
                                            page = page.Parent
                                        Loop
                                        f.TabControl4.SelectedTab = DirectCast(page, TabPage)
                                        f.CopySelectedTextToolStripMenuItem.PerformClick()
                                        Assert.Equal(" word" & i, Clipboard.GetText())
                                    Next
                                End Sub)
    End Sub

    <Fact>
    Public Sub QuickWordPanelShowsTheWordBoxTranslateBarTabsAndResultWithinItsBounds()
        ResourceTests.WithForm1(Sub(f)
                                    f.Timer_auth.Stop()
                                    f.ToolStripButton2.PerformClick()
                                    Application.DoEvents()
                                    Dim panel As Control = f.FlowLayoutPanel2Quickword
                                    Dim visible As Rectangle = panel.RectangleToScreen(panel.ClientRectangle)
                                    For Each item As ToolStripItem In New ToolStripItem() {f.TextBox1MouseKey, f.ToolStripButton9TextDictPast, f.ToolStripComboBox2GoogleTransFrom, f.ToolStripComboBox2GoogleTransTo, f.ToolStripDropDownButton11GoogleTranslate, f.ToolStripSplitButton1}
                                        Assert.Equal(ToolStripItemPlacement.Main, item.Placement)
                                        Assert.True(visible.Contains(item.Owner.RectangleToScreen(item.Bounds)), item.Name)
                                    Next
                                    For Each c As Control In New Control() {f.TabControl4, f.ToolStripTextBox1Result}
                                        Assert.True(visible.Contains(c.RectangleToScreen(c.ClientRectangle)), c.Name)
                                    Next
                                End Sub)
    End Sub

End Class
