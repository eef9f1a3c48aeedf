Imports System.Linq
Imports System.Reflection
Imports TxtReaderXpress

''' <summary>
''' The QuickWord panel (word box, English word list, prediction and guess lists, meanings from the
''' chosen dictionary) and the autocomplete pop-up of rich-text tabs (the shipped English-French
''' dictionary).
''' </summary>
Public Class WordListTests

    ''' <summary>Starts Form1 behind its trial check (answered with Cancel, the one-hour demo) and runs the job.</summary>
    Private Shared Sub WithForm1(ByVal job As Action(Of Form1))
        ResourceTests.WithForm1(Sub(f)
                                    ' The Cancel answer is set up before the wait, so it is ready
                                    ' when the trial dialog comes up. Messages are then pumped in
                                    ' 5 ms steps until Timer_demo is enabled or 6000 ms have
                                    ' passed. The job runs in either case.
                                    ResourceTests.Answer(Sub(d) DirectCast(d, demo_startup).Cancel_Button.PerformClick())
                                    Dim sw As Stopwatch = Stopwatch.StartNew
                                    Do Until f.Timer_demo.Enabled OrElse sw.ElapsedMilliseconds > 6000
                                        Application.DoEvents()
                                        Threading.Thread.Sleep(5)
                                    Loop
                                    job(f)
                                End Sub)
    End Sub

    ''' <summary>Raises a control's own key event as a key press of the user does.</summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal handler As String, ByVal key As Keys)
        ' OnKeyDown and OnKeyUp are protected members of Control, so they are reached by
        ' reflection. Calling one raises the control's key event to its handlers without any real
        ' keyboard input.
        GetType(Control).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {New KeyEventArgs(key)})
    End Sub

    ''' <summary>Opens a rich-text tab holding text, with the caret at its end, and lets Form1 see its last key pressed and come up.</summary>
    Private Shared Function TypeInNewDocument(ByVal f As Form1, ByVal text As String) As RichTextBox
        f.RichTextDocumentToolStripMenuItem1.PerformClick()
        Dim rtf As RichTextBox = DirectCast(f.TabControl1.SelectedTab.Controls(0), RichTextBox)
        rtf.Text = text
        rtf.Select(text.Length, 0)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(rtf, New Object() {New KeyPressEventArgs(text.Last)})
        Raise(rtf, "OnKeyUp", Keys.A)
        Return rtf
    End Function

    ''' <summary>
    ''' Item texts are returned as an array in list order, so Assert.Equal compares both the
    ''' contents and the order.
    ''' </summary>
    Private Shared Function Words(ByVal lbox As ListBox) As String()
        Return lbox.Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray
    End Function

    <Fact>
    Public Sub TypingInTheWordBoxSelectsTheWordAndFillsPredictionGuessAndMeaning()
        WithForm1(Sub(f)
                      Assert.Equal("English", f.ToolStripDictionaries.Text)
                      ' The English list must hold exactly as many items as ReadAllLines returns
                      ' for the shipped word file.
                      Assert.Equal(File.ReadAllLines(Path.Combine(Application.StartupPath, "dictionaries", "English", "English Word List.txt")).Length, f.ListBox1EnglishWord.Items.Count)
                      ' Setting Text raises TextChanged at once, so the next asserts already see
                      ' its effect. The partial word "hous" selects "house" in the English and
                      ' prediction lists, leaves "house" as the only guess and shows its meaning
                      ' "maison".
                      f.TextBox1MouseKey.Text = "hous"
                      Assert.Equal("house", f.ListBox1EnglishWord.SelectedItem)
                      Assert.Equal("house", f.ListBox1WordPrediction.SelectedItem)
                      Assert.Equal({"house"}, Words(f.ListBox1GuessWords))
                      Assert.Equal("maison", f.ToolStripTextBox1Result.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub PastedWordIsSelectedAndCopySelectedTextCopiesIt()
        WithForm1(Sub(f)
                      ' The paste button takes the word from the system clipboard. After
                      ' TabControl4 is switched to its first page, the copy puts back the word
                      ' with a leading space, " world".
                      Clipboard.SetText("world")
                      f.ToolStripButton9TextDictPast.PerformClick()
                      Assert.Equal("world", f.ListBox1EnglishWord.SelectedItem)
                      f.TabControl4.SelectedIndex = 0
                      f.CopySelectedTextToolStripMenuItem.PerformClick()
                      Assert.Equal(" world", Clipboard.GetText())
                  End Sub)
    End Sub

    <Fact>
    Public Sub ClickedPredictionGoesToTheWordBoxWithItsMeaning()
        WithForm1(Sub(f)
                      f.TextBox1MouseKey.Text = "tr"
                      ' The result box is cleared first, so the meaning "arbre" can only come from
                      ' the click and not from typing "tr".
                      f.ToolStripTextBox1Result.Text = ""
                      f.ListBox1WordPrediction.SelectedItem = "tree"
                      ' OnClick is protected, so it is invoked by reflection after the item is
                      ' selected. The click handler copies the selected prediction into the word
                      ' box, and that selects "tree" in the English list.
                      GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.ListBox1WordPrediction, New Object() {EventArgs.Empty})
                      Assert.Equal("tree", f.TextBox1MouseKey.Text)
                      Assert.Equal("tree", f.ListBox1EnglishWord.SelectedItem)
                      Assert.Equal("arbre", f.ToolStripTextBox1Result.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ChosenDictionaryLoadsItsWordsAndUpdateReloadsTheEnglishList()
        ' A folder under the app's dictionaries folder appears as a dictionary choice. Its
        ' words.txt holds a blank line and a padded word, and the expected {"zulu", "yankee"}
        ' shows that blanks are dropped and spaces trimmed. Finally removes the folder even when
        ' an assert fails.
        Dim folder As String = Path.Combine(Application.StartupPath, "dictionaries", "Word-Test")
        Directory.CreateDirectory(folder)
        File.WriteAllLines(Path.Combine(folder, "words.txt"), {"zulu", "", " yankee "})
        Try
            WithForm1(Sub(f)
                          ' The English count is taken before the dictionary is switched. The
                          ' second click on update must bring back "English" with that same count.
                          Dim english As Integer = f.ListBox1EnglishWord.Items.Count
                          f.UpdatedEnglishWordListToolStripMenuItem.PerformClick()
                          f.ToolStripDictionaries.SelectedItem = "Word-Test"
                          Assert.Equal({"zulu", "yankee"}, Words(f.ListBox1EnglishWord))
                          f.TextBox1MouseKey.Text = "y"
                          ' With Word-Test chosen, typing "y" leaves only "yankee" as a
                          ' prediction.
                          Assert.Equal({"yankee"}, Words(f.ListBox1WordPrediction))
                          f.UpdatedEnglishWordListToolStripMenuItem.PerformClick()
                          Assert.Equal("English", f.ToolStripDictionaries.Text)
                          Assert.Equal(english, f.ListBox1EnglishWord.Items.Count)
                      End Sub)
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub TypedWordStartPopsUpSuggestionWithMeaningAndInsertKeyPutsItInTheText()
        WithForm1(Sub(f)
                      f.ComboBox1AutocompleteDictionary.SelectedItem = "English-French"
                      Dim rtf As RichTextBox = TypeInNewDocument(f, "I say hel")
                      Assert.True(f.FlowLayoutPanel1.Visible)
                      Assert.Equal({"hello"}, Words(f.ListBox1Autocomplete))
                      Assert.Equal("bonjour", f.TextBox1AutoCompleteMeaning.Text)
                      Raise(f, "OnKeyDown", Keys.Insert)
                      Assert.Equal("I say hello", rtf.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub InsertKeyCompletesTheWordBeforeTheCaretInsideAParagraph()
        WithForm1(Sub(f)
                      f.ComboBox1AutocompleteDictionary.SelectedItem = "English-French"
                      ' A paragraph with a line after it, then the last line of the text.
                      For Each text As String In {"I say hel world" & vbLf & "next", "I say hel world"}
                          ' Index 9 falls just after "hel" (I=0, space=1, s..y=2..4, space=5, h=6,
                          ' e=7, l=8). The word before the caret is completed even with " world"
                          ' after it, and in the first run a following line too. The rest of the
                          ' text stays unchanged, as the expected Replace shows.
                          f.RichTextDocumentToolStripMenuItem1.PerformClick()
                          Dim rtf As RichTextBox = DirectCast(f.TabControl1.SelectedTab.Controls(0), RichTextBox)
                          rtf.Text = text
                          rtf.Select(9, 0)
                          GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(rtf, New Object() {New KeyPressEventArgs("l"c)})
                          Raise(rtf, "OnKeyUp", Keys.L)
                          Assert.Equal({"hello"}, Words(f.ListBox1Autocomplete))
                          Raise(f, "OnKeyDown", Keys.Insert)
                          Assert.Equal(text.Replace("hel ", "hello "), rtf.Text)
                      Next
                  End Sub)
    End Sub

    <Fact>
    Public Sub PopUpMatchesWordStartsInTheTypedCaseUnlessShowAll()
        WithForm1(Sub(f)
                      f.ComboBox1AutocompleteDictionary.SelectedItem = "English-French"
                      ' "ello" matches no word start, so no pop-up appears.
                      TypeInNewDocument(f, "ello")
                      Assert.False(f.FlowLayoutPanel1.Visible)
                      ' "Wor" gets no pop-up while the typed case is kept. With show-all checked,
                      ' the same text lists "word" and "world" in that order and shows the meaning
                      ' "mot".
                      TypeInNewDocument(f, "Wor")
                      Assert.False(f.FlowLayoutPanel1.Visible)
                      f.CheckBox1showallWordPrediction.Checked = True
                      TypeInNewDocument(f, "Wor")
                      Assert.True(f.FlowLayoutPanel1.Visible)
                      Assert.Equal({"word", "world"}, Words(f.ListBox1Autocomplete))
                      Assert.Equal("mot", f.TextBox1AutoCompleteMeaning.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub WordBoxIgnoresCaseAndAWordWithoutMeaningGivesAnEmptyOne()
        WithForm1(Sub(f)
                      ' Upper-case "HOUS" still selects the lower-case "house", so the word box
                      ' matching ignores case.
                      f.TextBox1MouseKey.Text = "HOUS"
                      Assert.Equal("house", f.ListBox1EnglishWord.SelectedItem)
                      Assert.Contains("house", Words(f.ListBox1WordPrediction))
                      Assert.Equal({"house"}, Words(f.ListBox1GuessWords))
                      ' Selecting "abandon" directly clears the result box, because that word has
                      ' no meaning.
                      f.ListBox1EnglishWord.SelectedItem = "abandon"
                      Assert.Equal("", f.ToolStripTextBox1Result.Text)
                      ' Form1's default property, indexed by a word, gives the same lookup: "" for
                      ' "abandon" and "pomme" for "apple".
                      Assert.Equal("", f("abandon"))
                      Assert.Equal("pomme", f("apple"))
                  End Sub)
    End Sub

End Class
