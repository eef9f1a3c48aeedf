Imports System.Linq
Imports TxtReaderXpress

''' <summary>
''' The folder manager tree (TreeView1FolderManager) and the three side panels.
''' </summary>
Public Class FolderManagerTests

    ''' <summary>The root node tagged tag, with the Folder Manager panel shown as a user opens it.</summary>
    Private Shared Function Root(ByVal f As Form1, ByVal tag As String) As TreeNode
        ' The click is skipped when the panel is already showing. The panel-button test shows that
        ' clicking ToolStripButton9 while its panel is visible hides that panel, so an unguarded
        ' click here could close the panel instead of opening it.
        If Not f.FlowLayoutPanel2FileManager.Visible Then f.ToolStripButton6.PerformClick()
        ' First throws when no root carries the tag, so a missing root fails the test at this
        ' point rather than returning Nothing.
        Return f.TreeView1FolderManager.Nodes.Cast(Of TreeNode).First(Function(n) CStr(n.Tag) = tag)
    End Function

    ''' <summary>
    ''' Returns Nothing when no direct child has that exact text. Test 67 relies on this to show a
    ''' file was left out, and only the first match is returned.
    ''' </summary>
    Private Shared Function Child(ByVal n As TreeNode, ByVal text As String) As TreeNode
        Return n.Nodes.Cast(Of TreeNode).FirstOrDefault(Function(c) c.Text = text)
    End Function

    ''' <summary>
    ''' Clearing the selection first means the second assignment is always a change, even when n is
    ''' already selected. Without it, selecting the same node again would not set off a fresh
    ''' listing, which the re-selection check at 69 needs.
    ''' </summary>
    Private Shared Sub SelectNode(ByVal f As Form1, ByVal n As TreeNode)
        f.TreeView1FolderManager.SelectedNode = Nothing
        f.TreeView1FolderManager.SelectedNode = n
    End Sub

    ''' <summary>A folder under My Documents\TxtReaderXpress, which Load creates.</summary>
    Private Shared Function TestFolder() As String
        ' The folder sits inside the program's own My Documents folder, so the tree can reach it
        ' through the MyDocument root.
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "TxtReaderXpress", "fm test")
        ' Removing any leftover folder recursively makes each test start with exactly these
        ' entries and no files from an earlier run.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        ' CreateDirectory also creates the parent "fm test" folder, so one call makes both levels.
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        ' There is one file per extension. The tests expect .txt, .html and .rtf to be listed and
        ' .pdf to be left out.
        For Each name In {"a.txt", "b.html", "c.pdf", "d.rtf"}
            File.WriteAllText(Path.Combine(folder, name), "text")
        Next
        Return folder
    End Function

    ''' <summary>Selects My Document, TxtReaderXpress and "fm test" in turn, as a user would.</summary>
    Private Shared Function OpenTestFolder(ByVal f As Form1) As TreeNode
        ' Each child is looked up only after its parent has been selected, because selecting a
        ' folder node is what lists its contents. If the order were reversed, Child would return
        ' Nothing.
        Dim n As TreeNode = Root(f, "MyDocument")
        For Each name In {"TxtReaderXpress", "fm test"}
            SelectNode(f, n)
            n = Child(n, name)
        Next
        SelectNode(f, n)
        Return n
    End Function

    <Fact>
    Public Sub MyDocumentListsTheProgramsFolder()
        ResourceTests.WithDemo(Sub(f)
                                    Dim myDoc As TreeNode = Root(f, "MyDocument")
                                    SelectNode(f, myDoc)
                                    Dim n As TreeNode = Child(myDoc, "TxtReaderXpress")
                                    ' Folder nodes carry the tag "folder" and keep their full path
                                    ' in ToolTipText, which the next line checks on disk.
                                    Assert.Equal("folder", n.Tag)
                                    Assert.True(Directory.Exists(n.ToolTipText))
                                End Sub)
    End Sub

    <Fact>
    Public Sub FolderNodeListsSubfoldersAndSupportedFilesOnly()
        Dim folder As String = TestFolder()
        ResourceTests.WithDemo(Sub(f)
                                    Dim n As TreeNode = OpenTestFolder(f)
                                    ' Subfolders are tagged "folder" and files "files". The file's
                                    ' full path is read back from ToolTipText on the next check.
                                    Assert.Equal("folder", Child(n, "sub").Tag)
                                    Assert.Equal("files", Child(n, "a.txt").Tag)
                                    Assert.Equal(Path.Combine(folder, "b.html"), Child(n, "b.html").ToolTipText)
                                    Assert.NotNull(Child(n, "d.rtf"))
                                    Assert.Null(Child(n, "c.pdf"))
                                    ' Selecting again lists the folder afresh instead of appending.
                                    SelectNode(f, n)
                                    ' If a second selection appended entries instead of replacing
                                    ' them, there would be two "a.txt" nodes and Single would
                                    ' fail.
                                    Assert.Single(n.Nodes.Cast(Of TreeNode).Where(Function(c) c.Text = "a.txt"))
                                End Sub)
    End Sub

    <Fact>
    Public Sub FileOpensFromTheTreeAndShowsUnderRecentFiles()
        Dim doc As String = Path.Combine(TestFolder(), "a.txt")
        ResourceTests.WithDemo(Sub(f)
                                    ' Selecting a file node opens it in a tab whose ToolTipText
                                    ' holds the file's full path.
                                    SelectNode(f, Child(OpenTestFolder(f), "a.txt"))
                                    Assert.Equal(doc, f.TabControl1.SelectedTab.ToolTipText)
                                    Dim recent As TreeNode = Root(f, "RecentFiles")
                                    ' The RecentFiles root also lists its entries only once it is
                                    ' selected.
                                    SelectNode(f, recent)
                                    Assert.Equal(doc, Child(recent, "a.txt").ToolTipText)
                                End Sub)
    End Sub

    <Fact>
    Public Sub EachPanelButtonShowsItsPanelAndHidesTheOthers()
        ResourceTests.WithDemo(Sub(f)
                                    ' Panels and buttons are paired by index: Quickword with
                                    ' ToolStripButton2, FileManager with ToolStripButton6,
                                    ' eBookresource with ToolStripButton9.
                                    Dim panels = {f.FlowLayoutPanel2Quickword, f.FlowLayoutPanel2FileManager, f.FlowLayoutPanel2eBookresource}
                                    Dim buttons = {f.ToolStripButton2, f.ToolStripButton6, f.ToolStripButton9}
                                    For i As Integer = 0 To 2
                                        buttons(i).PerformClick()
                                        For j As Integer = 0 To 2
                                            ' i = j is the expected visibility. For example, after
                                            ' button 1 is clicked, only panel 1 should be visible.
                                            Assert.Equal(i = j, panels(j).Visible)
                                        Next
                                    Next
                                    ' After the loop the eBook panel is the one showing. Clicking
                                    ' its button again must hide it, so the buttons toggle rather
                                    ' than only show.
                                    f.ToolStripButton9.PerformClick()
                                    Assert.False(f.FlowLayoutPanel2eBookresource.Visible)
                                End Sub)
    End Sub

End Class
