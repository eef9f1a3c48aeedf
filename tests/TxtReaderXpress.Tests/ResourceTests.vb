Imports System.Data
Imports System.Linq
Imports System.Net
Imports System.Reflection
Imports TxtReaderXpress

''' <summary>
''' The eBook resource library in Form1's Resource panel: StartupPath\eBook\&lt;name&gt;\data.xml.
''' </summary>
Public Class ResourceTests

    ''' <summary>
    ''' Root folder of the resource library; each resource is a subfolder named after it that holds
    ''' data.xml. The tests reuse fixed names starting with "t-", and NewResource deletes any
    ''' leftover folder of that name before creating it again.
    ''' </summary>
    Private ReadOnly eBookRoot As String = Path.Combine(Application.StartupPath, "eBook")

    ''' <summary>Shows a Form1 as the program does and runs the job on it.</summary>
    Friend Shared Sub WithForm1(ByVal job As Action(Of Form1))
        ProgramHost.StartAsTheProgram()
        Dim f As New Form1()
        f.Show()
        ' Lets the newly shown form process its pending messages before the job runs, so the job
        ' starts on a form that has finished showing.
        Application.DoEvents()
        Try
            job(f)
        Finally
            ' Disposing in Finally closes the form even when an assertion throws, so it does not
            ' stay in Application.OpenForms, where Answer would find it during a later test.
            f.Dispose()
        End Try
    End Sub

    ''' <summary>Runs the job on a Form1 behind its trial check, asked as Timer_auth asks it and
    ''' answered with Cancel (the one-hour demo, as a user without a key does).</summary>
    Friend Shared Sub WithDemo(ByVal job As Action(Of Form1))
        WithForm1(Sub(f)
                      ' Timer_auth is stopped so that only the direct auth_load call below raises
                      ' the trial check. The Answer is armed first because auth_load shows a modal
                      ' dialog and does not return until that dialog is answered.
                      f.Timer_auth.Stop()
                      Answer(Sub(d) DirectCast(d, demo_startup).Cancel_Button.PerformClick())
                      f.auth_load()
                      ' Timer_demo running is the sign that Cancel took the demo path; the job
                      ' runs only after this holds.
                      Assert.True(f.Timer_demo.Enabled)
                      job(f)
                  End Sub)
    End Sub

    ''' <summary>Answers the next modal dialog (InputBox, MsgBox or a form) with the given action.</summary>
    Friend Shared Sub Answer(ByVal act As Action(Of Form))
        ' A WinForms timer still ticks while a modal dialog runs its own message loop, so the Tick
        ' handler can find and answer that dialog. At 50 ms per tick, more than 100 ticks gives
        ' about five seconds.
        Dim t As New Timer With {.Interval = 50}
        Dim ticks As Integer = 0
        AddHandler t.Tick, Sub()
                               ticks += 1
                               For Each d As Form In Application.OpenForms
                                   If d.Modal AndAlso d.Visible Then
                                       ' The timer is disposed before act runs, so it cannot fire
                                       ' again while act is working, for example while act opens
                                       ' another modal loop. Only the first modal, visible form in
                                       ' OpenForms is answered.
                                       t.Dispose()
                                       act(d)
                                       Return
                                   End If
                               Next
                               ' If no modal dialog appears in about five seconds, the timer stops
                               ' silently, so an unused Answer cannot catch a dialog from a later
                               ' step.
                               If ticks > 100 Then t.Dispose()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Types into the dialog's first TextBox (when text is given) and presses the button captioned caption.</summary>
    Friend Shared Sub Press(ByVal d As Control, ByVal caption As String, Optional ByVal text As String = Nothing)
        ' Only the direct child controls of d are searched, not controls inside nested containers.
        ' Setting text to Nothing after the first TextBox means only that one box is filled. If no
        ' button caption matches exactly, nothing is clicked and no error is raised.
        For Each c As Control In d.Controls
            If text IsNot Nothing AndAlso TypeOf c Is TextBox Then c.Text = text : text = Nothing
        Next
        For Each c As Control In d.Controls
            If TypeOf c Is Button AndAlso c.Text = caption Then DirectCast(c, Button).PerformClick() : Return
        Next
    End Sub

    Private Function NewResource(ByVal f As Form1, ByVal name As String) As String
        Dim folder As String = Path.Combine(eBookRoot, name)
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        ' The Resource panel is opened through ToolStripButton9 only when it is hidden.
        If Not f.FlowLayoutPanel2eBookresource.Visible Then f.ToolStripButton9.PerformClick()
        ' The name prompt is answered with OK and the new name, and the Answer is armed before the
        ' click that opens the prompt.
        Answer(Sub(d) Press(d, "OK", name))
        f.ToolStripMenuItem1eBookNew.PerformClick()
        ' Selecting the new name in the combo makes it the current resource. Later menu actions
        ' such as add, rename and remove work on the current resource.
        f.ToolStripComboBox2eBook.SelectedItem = name
        Return folder
    End Function

    ''' <summary>
    ''' Fills eBookAddItemsForm with the title, the description "about &lt;title&gt;" and the link,
    ''' then confirms it with OK.
    ''' </summary>
    Private Sub AddItem(ByVal f As Form1, ByVal title As String, ByVal link As String)
        Answer(Sub(d)
                   Dim a As eBookAddItemsForm = DirectCast(d, eBookAddItemsForm)
                   a.TextBox1Title.Text = title
                   a.TextBox2Description.Text = "about " & title
                   a.TextBox3Link.Text = link
                   a.OK_Button.PerformClick()
               End Sub)
        f.ToolStripMenuItem1eBookNewItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Returns only the direct children of Panel2 that are eBookControl1, in control order; these
    ''' are the items shown for the current resource.
    ''' </summary>
    Private Shared Function Items(ByVal f As Form1) As List(Of eBookControl1)
        Return f.SplitContainer7eBook.Panel2.Controls.OfType(Of eBookControl1).ToList()
    End Function

    ''' <summary>
    ''' Reads data.xml from disk on every call, so the assertions check what was saved, not
    ''' in-memory state. Each item element in the file becomes its own table: p1, p3 and so on.
    ''' </summary>
    Private Shared Function Tables(ByVal folder As String) As DataSet
        Dim ds As New DataSet()
        ds.ReadXml(Path.Combine(folder, "data.xml"))
        Return ds
    End Function

    <Fact>
    Public Sub NewResourceWritesDataXmlWithCounterAndStarterLink()
        WithDemo(Sub(f)
                      Dim folder As String = NewResource(f, "t-new")
                      Dim ds As DataSet = Tables(folder)
                      ' A new resource's data.xml holds a counter table with TableCounter "1" and
                      ' one starter item in table p1. That starter is the single item shown.
                      Assert.Equal("1", ds.Tables("counter").Rows(0)("TableCounter"))
                      Assert.NotNull(ds.Tables("p1"))
                      Assert.Contains("t-new", f.ToolStripComboBox2eBook.Items.Cast(Of String))
                      Assert.Single(Items(f))
                  End Sub)
    End Sub

    <Fact>
    Public Sub AddedItemIsStoredEncodedAndReopensFromTheCombo()
        WithDemo(Sub(f)
                      Dim folder As String = NewResource(f, "t-add")
                      AddItem(f, "C++ notes", "/tmp/a+b 100%.txt")
                      ' The first added item is stored in table p3. The title is URL-encoded: "C++
                      ' notes" becomes "C%2b%2b+notes", with each "+" written as %2b and the space
                      ' as "+".
                      Assert.Equal("C%2b%2b+notes", Tables(folder).Tables("p3").Rows(0)("LinkTitle"))
                      Assert.Equal(2, Items(f).Count)
                      ' Clearing the selection first makes the reselection of "t-add" a real
                      ' change, so the items are rebuilt from data.xml. Both the added item and
                      ' the starter "TxtReaderXpress" item come back.
                      f.ToolStripComboBox2eBook.SelectedIndex = -1
                      f.ToolStripComboBox2eBook.SelectedItem = "t-add"
                      Dim titles = Items(f).Select(Function(c) c.Label1title.Text).ToList()
                      Assert.Contains("C++ notes", titles)
                      Assert.Contains("TxtReaderXpress", titles)
                  End Sub)
    End Sub

    <Fact>
    Public Sub CurrentDocumentIsAddedWithItsTabNameAndPath()
        ' The space in the file name exercises encoding of both the title and the path; the stored
        ' values are read back through WebUtility.UrlDecode.
        Dim doc As String = Path.Combine(Path.GetTempPath(), "resource current.txt")
        File.WriteAllText(doc, "current document")
        WithDemo(Sub(f)
                      Dim folder As String = NewResource(f, "t-current")
                      f.OpenTheFileToTabPage(doc, False)
                      ' OK is pressed without editing, so the stored title and address are the
                      ' ones the dialog was filled with from the open tab: its tab name and its
                      ' full path.
                      Answer(Sub(d) DirectCast(d, eBookAddItemsForm).OK_Button.PerformClick())
                      f.AddCurrentOpenDocumentToolStripMenuItem.PerformClick()
                      Dim row As DataRow = Tables(folder).Tables("p3").Rows(0)
                      Assert.Equal("resource current.txt", WebUtility.UrlDecode(row("LinkTitle")))
                      Assert.Equal(doc, WebUtility.UrlDecode(row("LinkAddress")))
                  End Sub)
    End Sub

    <Fact>
    Public Sub ClickingAnItemOpensItsLinkInATab()
        Dim doc As String = Path.Combine(Path.GetTempPath(), "resource link.txt")
        File.WriteAllText(doc, "linked document")
        WithDemo(Sub(f)
                      NewResource(f, "t-open")
                      AddItem(f, "linked", doc)
                      Dim item As eBookControl1 = Items(f).First(Function(c) c.Label1title.Text = "linked")
                      ' OnClick is protected, so it is invoked by reflection on the item's title
                      ' label. The tab opened for the link holds its full path in ToolTipText.
                      GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(item.Label1title, {EventArgs.Empty})
                      Assert.Equal(doc, f.TabControl1.SelectedTab.ToolTipText)
                  End Sub)
    End Sub

    <Fact>
    Public Sub DeletedItemLeavesDataXmlAndStaysGoneAfterTheNextAdd()
        WithDemo(Sub(f)
                      Dim folder As String = NewResource(f, "t-delete")
                      AddItem(f, "kept", "/tmp/kept.txt")
                      ' Deleting the starter item removes table p1 from data.xml. The next add
                      ' creates p5, after p3, and p1 does not come back.
                      Items(f).First(Function(c) c.Label1title.Text = "TxtReaderXpress").Button1Delete.PerformClick()
                      Assert.Null(Tables(folder).Tables("p1"))
                      Assert.Single(Items(f))
                      AddItem(f, "later", "/tmp/later.txt")
                      Dim ds As DataSet = Tables(folder)
                      Assert.Null(ds.Tables("p1"))
                      Assert.NotNull(ds.Tables("p3"))
                      Assert.NotNull(ds.Tables("p5"))
                  End Sub)
    End Sub

    <Fact>
    Public Sub ResourceIsRenamedThenRemoved()
        WithDemo(Sub(f)
                      ' t-keep is created first so that the combo still holds another resource
                      ' after t-renamed is removed.
                      NewResource(f, "t-keep")
                      Dim folder As String = NewResource(f, "t-rename")
                      Dim renamed As String = Path.Combine(eBookRoot, "t-renamed")
                      ' Removes any leftover target folder so the rename does not meet an existing
                      ' directory.
                      If Directory.Exists(renamed) Then Directory.Delete(renamed, True)
                      Answer(Sub(d) Press(d, "OK", "t-renamed"))
                      ' The rename applies to t-rename, which NewResource left selected. It moves
                      ' the whole folder, and data.xml moves with it.
                      f.ToolStripMenuItem1EditResourceName.PerformClick()
                      Assert.False(Directory.Exists(folder))
                      Assert.True(File.Exists(Path.Combine(renamed, "data.xml")))

                      f.ToolStripComboBox2eBook.SelectedItem = "t-renamed"
                      ' Removing a resource asks for confirmation, which is answered with "Yes".
                      ' The folder and the combo entry are both removed.
                      Answer(Sub(d) Press(d, "Yes"))
                      f.ToolStripMenuItem1RemoveResource.PerformClick()
                      Assert.False(Directory.Exists(renamed))
                      Assert.DoesNotContain("t-renamed", f.ToolStripComboBox2eBook.Items.Cast(Of String))
                  End Sub)
    End Sub

End Class
