Imports System.Linq
Imports System.Net
Imports System.Text
Imports TxtReaderXpress

''' <summary>
''' Online dictionary and translation (through the stand-in server of stubs/WebServices, reached as
''' the proxy), the dictionary tools and the display-language switch.
''' </summary>
Public Class DictionaryTests

    Private Shared ServerPort As Integer = 0
    Private ReadOnly eDictionaries As String = Path.Combine(Application.StartupPath, "eDictionaries")

    ''' <summary>Starts the stand-in server once on a free loopback port and makes it the proxy.</summary>
    Private Shared Sub UseServer()
        If ServerPort = 0 Then
            ServerPort = CType(Global.Program.Start(0, Application.StartupPath).LocalEndpoint, IPEndPoint).Port
        End If
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & ServerPort)
    End Sub

    ''' <summary>Starts Form1 behind its trial check (answered with Cancel, the one-hour demo) and runs the job.</summary>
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
                                        Dim sw As Stopwatch = Stopwatch.StartNew
                                        Do Until f.Timer_demo.Enabled OrElse sw.ElapsedMilliseconds > 15000
                                            Application.DoEvents()
                                            Threading.Thread.Sleep(5)
                                        Loop
                                        job(f)
                                    End Sub)
        Finally
            answer.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TranslateFillsTheResultBoxForTwoLanguagePairs()
        UseServer()
        WithForm1(Sub(f)
                                    f.ToolStripComboBox2GoogleTransFrom.SelectedItem = "English"
                                    f.ToolStripComboBox2GoogleTransTo.SelectedItem = "French"
                                    f.ListBox1EnglishWord.SelectedItem = "house"
                                    f.ToolStripTextBox1Result.Text = ""
                                    f.TranslateToolStripMenuItem.PerformClick()
                                    Assert.Equal("maison", f.ToolStripTextBox1Result.Text)
                                    f.ToolStripComboBox2GoogleTransFrom.SelectedItem = "French"
                                    f.ToolStripComboBox2GoogleTransTo.SelectedItem = "English"
                                    f.ListBox1EnglishWord.ClearSelected()
                                    f.TextBox1MouseKey.Text = "soleil"
                                    f.ListBox1EnglishWord.ClearSelected()
                                    f.TranslateToolStripMenuItem.PerformClick()
                                    Assert.Equal("sun", f.ToolStripTextBox1Result.Lines.Last)
                                End Sub)
    End Sub

    <Fact>
    Public Sub SearchOnlineShowsTheMeaningOfTheSelectedListWordOrSaysItIsNotFound()
        UseServer()
        WithForm1(Sub(f)
                                    Dim search = f.ContextMenuStrip1Dictionary.Items.OfType(Of ToolStripMenuItem).Single(Function(i) i.Text = "Search Online")
                                    Assert.True(search.Available)
                                    f.ToolStripComboBox2GoogleDictionaryLang.SelectedItem = "English - French"
                                    f.TabControl4.SelectedIndex = 0
                                    f.ListBox1EnglishWord.SelectedItem = "house"
                                    f.ToolStripTextBox1Result.Text = ""
                                    search.PerformClick()
                                    Assert.Equal("maison", f.ToolStripTextBox1Result.Text)
                                    f.TextBox1MouseKey.Text = "wind"
                                    f.TabControl4.SelectedIndex = 1
                                    f.ListBox1WordPrediction.SelectedItem = "window"
                                    f.ToolStripTextBox1Result.Text = ""
                                    search.PerformClick()
                                    Assert.Equal("fenêtre", f.ToolStripTextBox1Result.Text)
                                    f.ToolStripComboBox2GoogleDictionaryLang.SelectedItem = "English dictionary"
                                    Dim caption As String = Nothing
                                    ResourceTests.Answer(Sub(d)
                                                             caption = d.Text
                                                             d.Close()
                                                         End Sub)
                                    search.PerformClick()
                                    Assert.Equal("Online Service", caption)
                                End Sub)
    End Sub

    <Fact>
    Public Sub CacheDictionaryWritesADictionaryThatTheAutocompleteComboLists()
        UseServer()
        Dim folder As String = Path.Combine(eDictionaries, "Cache-Test")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Try
            WithForm1(Sub(f)
                                        f.ToolStripComboBox2GoogleTransFrom.SelectedItem = "English"
                                        f.ToolStripComboBox2GoogleTransTo.SelectedItem = "French"
                                        f.ToolStripMenuItem10CacheDictionary.PerformClick()
                                        Dim cf = Application.OpenForms.OfType(Of CacheDictionaryDialog1).Last
                                        Assert.Equal("English-French", cf.TextBox1.Text)
                                        ' A few of the list's words keep the test short.
                                        cf.DicArray = New ArrayList From {"hello", "zebra", "world"}
                                        cf.TextBox1.Text = "Cache-Test"
                                        cf.Button1.PerformClick()
                                        cf.OK_Button.PerformClick()
                                    End Sub)
            Assert.Equal(New String() {"hello=bonjour", "world=monde"}, File.ReadAllLines(Path.Combine(folder, "Cache-Test.txt"), Encoding.Unicode))
            WithForm1(Sub(f) Assert.Contains("Cache-Test", f.ComboBox1AutocompleteDictionary.Items.Cast(Of Object).Select(Function(i) i.ToString)))
        Finally
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub DictionaryStudioShowsAndSavesMeanings()
        Dim folder As String = Path.Combine(eDictionaries, "Studio-Test")
        Directory.CreateDirectory(folder)
        Dim dicFile As String = Path.Combine(folder, "Studio-Test.txt")
        File.WriteAllLines(dicFile, New String() {"hello=salut", "zzword=zz"}, Encoding.Unicode)
        Try
            WithForm1(Sub(f)
                                        f.DictionaryStudioToolStripMenuItem.PerformClick()
                                        Dim studio = Application.OpenForms.OfType(Of CacheGoogleDictionaryForm).Last
                                        studio.ToolStripComboBox1.SelectedItem = "Studio-Test"
                                        Dim rows = studio.DataGridView1.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(r) r.Cells(0).Value.ToString)
                                        Assert.Equal("salut", rows("hello").Cells(1).Value)
                                        rows("house").Cells(1).Value = "maison"
                                        studio.ToolStripButton1Save.PerformClick()
                                        studio.Close()
                                    End Sub)
            Dim saved = File.ReadAllLines(dicFile, Encoding.Unicode)
            Assert.Equal(3, saved.Length)
            Assert.Contains("hello=salut", saved)
            Assert.Contains("house=maison", saved)
            Assert.Contains("zzword=zz", saved)
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub DictionaryLiteShowsTheMeaningOfATypedWord()
        WithForm1(Sub(f)
                                    f.ToolStripButton2DictionaryLite.PerformClick()
                                    Dim lite = Application.OpenForms.OfType(Of DictionaryLiteDialog1).Last
                                    lite.TextBox1.Text = "hous"
                                    Assert.Contains("house", lite.ListBox1.Items.Cast(Of String))
                                    lite.ListBox1.SelectedItem = "house"
                                    Assert.Contains("English-French: maison", lite.TextBox2.Text)
                                    lite.Close()
                                End Sub)
    End Sub

    <Fact>
    Public Sub LanguageComboSwitchesTheCaptionsAndBack()
        WithForm1(Sub(f)
                                    Dim items = f.ToolStripComboBox2localization.Items.Cast(Of String).ToList
                                    Assert.Contains("english", items)
                                    Assert.Contains("french - Français", items)
                                    f.ToolStripComboBox2localization.SelectedItem = "french - Français"
                                    Assert.Equal("Traduire", f.TranslateToolStripMenuItem.Text)
                                    Assert.Equal("Outils", f.ToolStripDropDownButton2.Text)
                                    f.ToolStripComboBox2localization.SelectedItem = "english"
                                    Assert.Equal("Translate", f.TranslateToolStripMenuItem.Text)
                                    Assert.Equal("Tools", f.ToolStripDropDownButton2.Text)
                                End Sub)
    End Sub

    <Fact>
    Public Sub DictionaryPageDescriptionIsDecodedStrippedOfTheWordAndAppendedOnANewLine()
        Dim page As String = Path.GetTempFileName()
        Try
            WithForm1(Sub(f)
                                        f.ToolStripTextBox1Result.Text = "first"
                                        File.WriteAllText(page, "<html><head>" & vbLf & "<meta name=""description"" content=""rock : roche &amp; pierre"">" & vbLf & "</head></html>")
                                        Assert.True(f.GoogleDictionary("rock", New Uri(page).AbsoluteUri))
                                        File.WriteAllText(page, "<html><head><title>rock</title></head></html>")
                                        Assert.False(f.GoogleDictionary("rock", New Uri(page).AbsoluteUri))
                                        Assert.Equal(New String() {"first", "roche & pierre"}, f.ToolStripTextBox1Result.Lines)
                                    End Sub)
        Finally
            File.Delete(page)
        End Try
    End Sub

    <Fact>
    Public Sub TranslatePageValueIsDecodedAndAppendedOnANewLine()
        Dim page As String = Path.GetTempFileName()
        Try
            WithForm1(Sub(f)
                                        f.ToolStripTextBox1Result.Text = "house"
                                        File.WriteAllText(page, "<html><body>" & vbLf & "<INPUT type=hidden name=gtrans value=""maison &amp; toit"">" & vbLf & "</body></html>")
                                        ' A message box would wait for a click: closed here, so the test fails rather than waits.
                                        Using guard As New Timer With {.Interval = 300, .Enabled = True}
                                            AddHandler guard.Tick, Sub() Application.OpenForms.OfType(Of Form).Where(Function(m) m.Modal).ToList.ForEach(Sub(m) m.Close())
                                            Assert.True(f.GoogleTranslateNew(New Uri(page).AbsoluteUri))
                                        End Using
                                        Assert.Equal(New String() {"house", "maison & toit"}, f.ToolStripTextBox1Result.Lines)
                                    End Sub)
        Finally
            File.Delete(page)
        End Try
    End Sub

    <Fact>
    Public Sub LanguageFileLinesPairNamesWithCodesAndDictionaryPairs()
        WithForm1(Sub(f)
                                    Dim from = f.ToolStripComboBox2GoogleTransFrom
                                    Assert.Equal(from.Items.Count, f.ToolStripComboBox2GoogleTransTo.Items.Count)
                                    Assert.Equal("fr", f.GoogleGetCodeID(from.FindStringExact("French")))
                                    Assert.Equal("zh-CN", f.GoogleGetCodeID(from.FindStringExact("Chinese")))
                                    Assert.Equal("English", from.SelectedItem)
                                    Assert.True(f.GoogleTranslateandDictionary("English", "French"))
                                    Assert.Equal("English - French", f.ToolStripComboBox2GoogleDictionaryLang.SelectedItem)
                                    Assert.True(f.GoogleTranslateandDictionary("German", "German"))
                                    Assert.Equal("German dictionary", f.ToolStripComboBox2GoogleDictionaryLang.SelectedItem)
                                    Assert.False(f.GoogleTranslateandDictionary("Japanese", "French"))
                                End Sub)
    End Sub

End Class
