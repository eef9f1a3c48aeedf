Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Panel1bg = New System.Windows.Forms.Panel()
        Me.Panel1Center = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer8 = New System.Windows.Forms.SplitContainer()
        Me.ToolStripRichTxt = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton10 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.QuickSaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenTextFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsertPictureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton2RtfSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton19 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AddBookmarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton6 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton7 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.BulletToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton5 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.BoldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItalicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnderlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.FontStyleFormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6ResizeFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackgroundColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WordWrapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightToLeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator54 = New System.Windows.Forms.ToolStripSeparator()
        Me.LeftToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlignRightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlignCenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator55 = New System.Windows.Forms.ToolStripSeparator()
        Me.WordsCountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton8 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintFormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSplitButton1Findrtftext = New System.Windows.Forms.ToolStripSplitButton()
        Me.ToolStripTextBox1findtext = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButtonRecognition = New System.Windows.Forms.ToolStripSplitButton()
        Me.TestToolStripMenuItemDictationDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemEnglishDictionary = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator50 = New System.Windows.Forms.ToolStripSeparator()
        Me.AudioWaveToTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton29 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip7wpfflowdoc = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripWeb = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton16 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton17 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator58 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton9 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator49 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6AutoSpeechHtml = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6iepopup = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip7WPF = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton12 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1XpsRotate = New System.Windows.Forms.ToolStripMenuItem()
        Me.RotateXPSPagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1Merge = New System.Windows.Forms.ToolStripMenuItem()
        Me.MergeAllXPSDocumentFromFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportAsPictureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportXPSPageToPNGImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportAllPageToFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportXPSPageToSingleXPSDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportAllXPSPageToFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator()
        Me.ChangeDocumentSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WatermarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FontStyleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator52 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveCurrentXPSDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton18 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator60 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResumeSelfBookmarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton6Goto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripTextBox1_wpspageno = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel9ofTotalPage = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator46 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6FirstPage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6lastpage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator47 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton6PreviousPage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6nextpage = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator48 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton11 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.StartpageToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.WebPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RichTextDocumentToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.XPSDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocXDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EPubEBookDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PdfToTextDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator57 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton14 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer9 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox4ReadingArea = New System.Windows.Forms.GroupBox()
        Me.RichTextBox1Sentence = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStripReadingArea = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FontStyleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.Panel3Right = New System.Windows.Forms.Panel()
        Me.Panel2Left = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel2Quickword = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel3Dictionary = New System.Windows.Forms.TableLayoutPanel()
        Me.TTSresultGroupBox4 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer7Result = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip7Result = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.TTS2ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripTextBox1Result = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolStrip7InputText = New System.Windows.Forms.ToolStrip()
        Me.TextBox1MouseKey = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripButton9TextDictPast = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip6 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripComboBox2GoogleDictionaryLang = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripComboBox2GoogleTransFrom = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripComboBox2GoogleTransTo = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripDropDownButton11GoogleTranslate = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TranslateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem10CacheDictionary = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UseWebBrowserToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2Dic = New System.Windows.Forms.GroupBox()
        Me.ToolStrip7 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDictionaries = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator56 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton15 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ComboBox1Encoding = New System.Windows.Forms.ToolStripComboBox()
        Me.DictionaryStudioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdatedEnglishWordListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox5Wordllist = New System.Windows.Forms.GroupBox()
        Me.ListBox1EnglishWord = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip1Dictionary = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ReadSelectedTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopySelectedTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ListBox1WordPrediction = New System.Windows.Forms.ListBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.ListBox1GuessWords = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageList3Wordlist = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel2FileManager = New System.Windows.Forms.FlowLayoutPanel()
        Me.SplitContainer3FM = New System.Windows.Forms.SplitContainer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TreeView1FolderManager = New System.Windows.Forms.TreeView()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel2eBookresource = New System.Windows.Forms.FlowLayoutPanel()
        Me.SplitContainer7eBook = New System.Windows.Forms.SplitContainer()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.ToolStrip7ebook = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox2eBook = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripDropDownButton13 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem1eBookNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1eBookNewItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddCurrentOpenDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1RemoveResource = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1EditResourceName = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox1AutoCompleteMeaning = New System.Windows.Forms.TextBox()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.ListBox1Autocomplete = New System.Windows.Forms.ListBox()
        Me.Button1AutoCompleteInsert = New System.Windows.Forms.Button()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1AutocompleteDictionary = New System.Windows.Forms.ComboBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox1showallWordPrediction = New System.Windows.Forms.CheckBox()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.Panel1Top = New System.Windows.Forms.Panel()
        Me.Panel1TopClient = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.TextBox1sPath = New System.Windows.Forms.TextBox()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton26 = New System.Windows.Forms.ToolStripButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.OpenDocToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NETFrameworkSpeechRecognitionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveTextToAudioToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.RichTextDocumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1TypingEcho = New System.Windows.Forms.ToolStripMenuItem()
        Me.RichTextDocumentToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1Typingandspeak = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByLetterToolStripMenuItemByletter = New System.Windows.Forms.ToolStripMenuItem()
        Me.SentencePressFullStopButtonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParagraphPressEnterKeyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator51 = New System.Windows.Forms.ToolStripSeparator()
        Me.RichTextDocumentWithDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeakWhenTextMatchDictionaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SkipSingleCharactersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextFiletxtEncodingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EncodingListToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.AutoCompleteAndMeaningToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadFromPointerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CleanAllTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WpsDocumentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UseWebBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.PlayToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PauseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumeToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuTTSXP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenutTTS7Vista = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuTTS64bit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripSpWhileTypeComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator59 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.speedToolStripLabel9 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.speckspeedToolStripProgressBar2 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton4 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.HowToUseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuyNowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.ContextMenuStrip1TabPageCtrl = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem9CloseTabPage = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.PlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.PauseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.FontDialog2 = New System.Windows.Forms.FontDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.ContextMenuStrip1RTFtxt = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem9Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9Cut = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9Picture = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9Date = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9Undo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9Redo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9Bullet = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9FontStyle = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9Color = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1Alignment = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1Left = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1Right = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1Center = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1StartReadFromHere = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator53 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClearAllTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1TypingSpeed = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1bg2 = New System.Windows.Forms.Panel()
        Me.SplitContainer4bottom = New System.Windows.Forms.SplitContainer()
        Me.ToolStrip7Bottom = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabelDemotimer = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1SpeechRate = New System.Windows.Forms.ToolStripSplitButton()
        Me.TypeAndSpeakToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeechVolumeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel7isLicensed = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel7LanConnetion = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel7StatueText = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip7Bottom2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripComboBox2localization = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButton2DictionaryLite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer_auth = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_demo = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1bg.SuspendLayout()
        Me.Panel1Center.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.SplitContainer8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer8.Panel1.SuspendLayout()
        Me.SplitContainer8.Panel2.SuspendLayout()
        Me.SplitContainer8.SuspendLayout()
        Me.ToolStripRichTxt.SuspendLayout()
        Me.ToolStrip7wpfflowdoc.SuspendLayout()
        Me.ToolStripWeb.SuspendLayout()
        Me.ToolStrip7WPF.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        CType(Me.SplitContainer9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer9.Panel2.SuspendLayout()
        Me.SplitContainer9.SuspendLayout()
        Me.GroupBox4ReadingArea.SuspendLayout()
        Me.ContextMenuStripReadingArea.SuspendLayout()
        Me.Panel2Left.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.FlowLayoutPanel2Quickword.SuspendLayout()
        Me.TableLayoutPanel3Dictionary.SuspendLayout()
        Me.TTSresultGroupBox4.SuspendLayout()
        CType(Me.SplitContainer7Result, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer7Result.Panel1.SuspendLayout()
        Me.SplitContainer7Result.Panel2.SuspendLayout()
        Me.SplitContainer7Result.SuspendLayout()
        Me.ToolStrip7Result.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.ToolStrip7InputText.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip6.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox2Dic.SuspendLayout()
        Me.ToolStrip7.SuspendLayout()
        Me.GroupBox5Wordllist.SuspendLayout()
        Me.ContextMenuStrip1Dictionary.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.FlowLayoutPanel2FileManager.SuspendLayout()
        CType(Me.SplitContainer3FM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3FM.Panel1.SuspendLayout()
        Me.SplitContainer3FM.Panel2.SuspendLayout()
        Me.SplitContainer3FM.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.FlowLayoutPanel2eBookresource.SuspendLayout()
        CType(Me.SplitContainer7eBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer7eBook.Panel1.SuspendLayout()
        Me.SplitContainer7eBook.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.ToolStrip7ebook.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1Top.SuspendLayout()
        Me.Panel1TopClient.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.ToolStrip5.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ContextMenuStrip1TabPageCtrl.SuspendLayout()
        Me.ContextMenuStrip1RTFtxt.SuspendLayout()
        Me.Panel1bg2.SuspendLayout()
        CType(Me.SplitContainer4bottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4bottom.Panel1.SuspendLayout()
        Me.SplitContainer4bottom.Panel2.SuspendLayout()
        Me.SplitContainer4bottom.SuspendLayout()
        Me.ToolStrip7Bottom.SuspendLayout()
        Me.ToolStrip7Bottom2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1bg
        '
        Me.Panel1bg.Controls.Add(Me.Panel1Center)
        Me.Panel1bg.Controls.Add(Me.Splitter4)
        Me.Panel1bg.Controls.Add(Me.Splitter3)
        Me.Panel1bg.Controls.Add(Me.Panel3Right)
        Me.Panel1bg.Controls.Add(Me.Panel2Left)
        Me.Panel1bg.Controls.Add(Me.Splitter2)
        Me.Panel1bg.Controls.Add(Me.Panel1Top)
        Me.Panel1bg.Controls.Add(Me.Splitter1)
        Me.Panel1bg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1bg.Location = New System.Drawing.Point(0, 0)
        Me.Panel1bg.Name = "Panel1bg"
        Me.Panel1bg.Size = New System.Drawing.Size(1169, 733)
        Me.Panel1bg.TabIndex = 0
        '
        'Panel1Center
        '
        Me.Panel1Center.AutoSize = True
        Me.Panel1Center.BackgroundImage = CType(resources.GetObject("Panel1Center.BackgroundImage"), System.Drawing.Image)
        Me.Panel1Center.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1Center.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1Center.Location = New System.Drawing.Point(384, 111)
        Me.Panel1Center.Name = "Panel1Center"
        Me.Panel1Center.Padding = New System.Windows.Forms.Padding(3)
        Me.Panel1Center.Size = New System.Drawing.Size(765, 619)
        Me.Panel1Center.TabIndex = 8
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.SplitContainer8, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.SplitContainer9, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(759, 613)
        Me.TableLayoutPanel2.TabIndex = 7
        Me.TableLayoutPanel2.TabStop = True
        '
        'TabControl1
        '
        Me.TabControl1.ContextMenuStrip = Me.ContextMenuStrip1TabPageCtrl
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.HotTrack = True
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(6, 303)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(747, 284)
        Me.TabControl1.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "512.ico")
        Me.ImageList1.Images.SetKeyName(1, "doc_pdf.png")
        Me.ImageList1.Images.SetKeyName(2, "page_white_word.png")
        Me.ImageList1.Images.SetKeyName(3, "application_side_contract.png")
        Me.ImageList1.Images.SetKeyName(4, "application_side_expand.png")
        Me.ImageList1.Images.SetKeyName(5, "cog.png")
        Me.ImageList1.Images.SetKeyName(6, "music.png")
        Me.ImageList1.Images.SetKeyName(7, "folder.png")
        Me.ImageList1.Images.SetKeyName(8, "rich.ico")
        Me.ImageList1.Images.SetKeyName(9, "attach_2.png")
        Me.ImageList1.Images.SetKeyName(10, "001_17.png")
        Me.ImageList1.Images.SetKeyName(11, "001_35.png")
        Me.ImageList1.Images.SetKeyName(12, "xps icon ( 0 ).png")
        Me.ImageList1.Images.SetKeyName(13, "magnifier_zoom_in.png")
        Me.ImageList1.Images.SetKeyName(14, "book_open.png")
        Me.ImageList1.Images.SetKeyName(15, "comment.png")
        Me.ImageList1.Images.SetKeyName(16, "epub.jpg")
        '
        'SplitContainer8
        '
        Me.SplitContainer8.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer8.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer8.IsSplitterFixed = True
        Me.SplitContainer8.Location = New System.Drawing.Point(6, 3)
        Me.SplitContainer8.Name = "SplitContainer8"
        '
        'SplitContainer8.Panel1
        '
        Me.SplitContainer8.Panel1.Controls.Add(Me.ToolStripRichTxt)
        Me.SplitContainer8.Panel1.Controls.Add(Me.ToolStrip7wpfflowdoc)
        Me.SplitContainer8.Panel1.Controls.Add(Me.ToolStripWeb)
        Me.SplitContainer8.Panel1.Controls.Add(Me.ToolStrip7WPF)
        '
        'SplitContainer8.Panel2
        '
        Me.SplitContainer8.Panel2.Controls.Add(Me.ToolStrip3)
        Me.SplitContainer8.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitContainer8.Size = New System.Drawing.Size(747, 194)
        Me.SplitContainer8.SplitterDistance = 544
        Me.SplitContainer8.TabIndex = 1
        '
        'ToolStripRichTxt
        '
        Me.ToolStripRichTxt.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripRichTxt.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripRichTxt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton10, Me.ToolStripButton2RtfSave, Me.ToolStripDropDownButton19, Me.ToolStripSeparator37, Me.ToolStripDropDownButton6, Me.ToolStripButton11, Me.ToolStripButton15, Me.ToolStripButton14, Me.ToolStripDropDownButton7, Me.ToolStripDropDownButton5, Me.ToolStripDropDownButton8, Me.ToolStripSplitButton1Findrtftext, Me.ToolStripSeparator25, Me.ToolStripSplitButtonRecognition, Me.ToolStripButton29, Me.ToolStripSeparator26})
        Me.ToolStripRichTxt.Location = New System.Drawing.Point(0, 75)
        Me.ToolStripRichTxt.Name = "ToolStripRichTxt"
        Me.ToolStripRichTxt.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripRichTxt.Size = New System.Drawing.Size(544, 25)
        Me.ToolStripRichTxt.TabIndex = 1
        Me.ToolStripRichTxt.Text = "ToolStrip4"
        '
        'ToolStripDropDownButton10
        '
        Me.ToolStripDropDownButton10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuickSaveToolStripMenuItem, Me.OpenTextFilesToolStripMenuItem, Me.ToolStripSeparator8, Me.InsertPictureToolStripMenuItem})
        Me.ToolStripDropDownButton10.Image = CType(resources.GetObject("ToolStripDropDownButton10.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton10.Name = "ToolStripDropDownButton10"
        Me.ToolStripDropDownButton10.Size = New System.Drawing.Size(54, 22)
        Me.ToolStripDropDownButton10.Text = "File"
        Me.ToolStripDropDownButton10.ToolTipText = "Quick Save or Open Files or Insert Picture"
        '
        'QuickSaveToolStripMenuItem
        '
        Me.QuickSaveToolStripMenuItem.Image = CType(resources.GetObject("QuickSaveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.QuickSaveToolStripMenuItem.Name = "QuickSaveToolStripMenuItem"
        Me.QuickSaveToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.QuickSaveToolStripMenuItem.Text = "Quick Save"
        '
        'OpenTextFilesToolStripMenuItem
        '
        Me.OpenTextFilesToolStripMenuItem.Image = CType(resources.GetObject("OpenTextFilesToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenTextFilesToolStripMenuItem.Name = "OpenTextFilesToolStripMenuItem"
        Me.OpenTextFilesToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.OpenTextFilesToolStripMenuItem.Text = "Open Text Files"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(151, 6)
        '
        'InsertPictureToolStripMenuItem
        '
        Me.InsertPictureToolStripMenuItem.Image = CType(resources.GetObject("InsertPictureToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InsertPictureToolStripMenuItem.Name = "InsertPictureToolStripMenuItem"
        Me.InsertPictureToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.InsertPictureToolStripMenuItem.Text = "Insert Picture"
        '
        'ToolStripButton2RtfSave
        '
        Me.ToolStripButton2RtfSave.Image = CType(resources.GetObject("ToolStripButton2RtfSave.Image"), System.Drawing.Image)
        Me.ToolStripButton2RtfSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2RtfSave.Name = "ToolStripButton2RtfSave"
        Me.ToolStripButton2RtfSave.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripButton2RtfSave.Text = "Save"
        Me.ToolStripButton2RtfSave.ToolTipText = " ( default file name )"
        '
        'ToolStripDropDownButton19
        '
        Me.ToolStripDropDownButton19.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddBookmarkToolStripMenuItem, Me.ResumeToolStripMenuItem})
        Me.ToolStripDropDownButton19.Image = CType(resources.GetObject("ToolStripDropDownButton19.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton19.Name = "ToolStripDropDownButton19"
        Me.ToolStripDropDownButton19.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripDropDownButton19.Text = "Bookmark"
        '
        'AddBookmarkToolStripMenuItem
        '
        Me.AddBookmarkToolStripMenuItem.Name = "AddBookmarkToolStripMenuItem"
        Me.AddBookmarkToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.AddBookmarkToolStripMenuItem.Text = "add bookmark"
        '
        'ResumeToolStripMenuItem
        '
        Me.ResumeToolStripMenuItem.Name = "ResumeToolStripMenuItem"
        Me.ResumeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ResumeToolStripMenuItem.Text = "resume"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton6
        '
        Me.ToolStripDropDownButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RedoToolStripMenuItem, Me.UndoToolStripMenuItem})
        Me.ToolStripDropDownButton6.Image = CType(resources.GetObject("ToolStripDropDownButton6.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton6.Name = "ToolStripDropDownButton6"
        Me.ToolStripDropDownButton6.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton6.Text = "ToolStripDropDownButton6"
        Me.ToolStripDropDownButton6.ToolTipText = "Redo or Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.RedoToolStripMenuItem.Text = "Redo"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.UndoToolStripMenuItem.Text = "Undo"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "Cut"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "Copy"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton14.Text = "Paste"
        '
        'ToolStripDropDownButton7
        '
        Me.ToolStripDropDownButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BulletToolStripMenuItem})
        Me.ToolStripDropDownButton7.Image = CType(resources.GetObject("ToolStripDropDownButton7.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton7.Name = "ToolStripDropDownButton7"
        Me.ToolStripDropDownButton7.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton7.Text = "ToolStripDropDownButton7"
        Me.ToolStripDropDownButton7.ToolTipText = "Bullet"
        '
        'BulletToolStripMenuItem
        '
        Me.BulletToolStripMenuItem.Name = "BulletToolStripMenuItem"
        Me.BulletToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.BulletToolStripMenuItem.Text = "Bullet"
        '
        'ToolStripDropDownButton5
        '
        Me.ToolStripDropDownButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BoldToolStripMenuItem, Me.ItalicToolStripMenuItem, Me.UnderlineToolStripMenuItem, Me.ToolStripSeparator12, Me.FontStyleFormatToolStripMenuItem, Me.ToolStripMenuItem6ResizeFont, Me.BackgroundColorToolStripMenuItem, Me.ColorToolStripMenuItem, Me.WordWrapToolStripMenuItem, Me.RightToLeftToolStripMenuItem, Me.ToolStripSeparator54, Me.LeftToolStripMenuItem, Me.AlignRightToolStripMenuItem, Me.AlignCenterToolStripMenuItem, Me.ToolStripSeparator55, Me.WordsCountToolStripMenuItem})
        Me.ToolStripDropDownButton5.Image = CType(resources.GetObject("ToolStripDropDownButton5.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton5.Name = "ToolStripDropDownButton5"
        Me.ToolStripDropDownButton5.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton5.Text = "Font Style"
        '
        'BoldToolStripMenuItem
        '
        Me.BoldToolStripMenuItem.Image = CType(resources.GetObject("BoldToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BoldToolStripMenuItem.Name = "BoldToolStripMenuItem"
        Me.BoldToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.BoldToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.BoldToolStripMenuItem.Text = "Bold"
        '
        'ItalicToolStripMenuItem
        '
        Me.ItalicToolStripMenuItem.Image = CType(resources.GetObject("ItalicToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ItalicToolStripMenuItem.Name = "ItalicToolStripMenuItem"
        Me.ItalicToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.ItalicToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ItalicToolStripMenuItem.Text = "Italic"
        '
        'UnderlineToolStripMenuItem
        '
        Me.UnderlineToolStripMenuItem.Name = "UnderlineToolStripMenuItem"
        Me.UnderlineToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.UnderlineToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.UnderlineToolStripMenuItem.Text = "Underline"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(193, 6)
        '
        'FontStyleFormatToolStripMenuItem
        '
        Me.FontStyleFormatToolStripMenuItem.Image = CType(resources.GetObject("FontStyleFormatToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FontStyleFormatToolStripMenuItem.Name = "FontStyleFormatToolStripMenuItem"
        Me.FontStyleFormatToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FontStyleFormatToolStripMenuItem.Text = "Font Style Format"
        '
        'ToolStripMenuItem6ResizeFont
        '
        Me.ToolStripMenuItem6ResizeFont.Name = "ToolStripMenuItem6ResizeFont"
        Me.ToolStripMenuItem6ResizeFont.Size = New System.Drawing.Size(196, 22)
        Me.ToolStripMenuItem6ResizeFont.Text = "Resize All The Font Size"
        '
        'BackgroundColorToolStripMenuItem
        '
        Me.BackgroundColorToolStripMenuItem.Name = "BackgroundColorToolStripMenuItem"
        Me.BackgroundColorToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.BackgroundColorToolStripMenuItem.Text = "Background Color"
        '
        'ColorToolStripMenuItem
        '
        Me.ColorToolStripMenuItem.Name = "ColorToolStripMenuItem"
        Me.ColorToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.ColorToolStripMenuItem.Text = "Font Color"
        '
        'WordWrapToolStripMenuItem
        '
        Me.WordWrapToolStripMenuItem.Checked = True
        Me.WordWrapToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.WordWrapToolStripMenuItem.Name = "WordWrapToolStripMenuItem"
        Me.WordWrapToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.WordWrapToolStripMenuItem.Text = "Word Wrap"
        '
        'RightToLeftToolStripMenuItem
        '
        Me.RightToLeftToolStripMenuItem.Name = "RightToLeftToolStripMenuItem"
        Me.RightToLeftToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.RightToLeftToolStripMenuItem.Text = "Text Right To Left"
        '
        'ToolStripSeparator54
        '
        Me.ToolStripSeparator54.Name = "ToolStripSeparator54"
        Me.ToolStripSeparator54.Size = New System.Drawing.Size(193, 6)
        '
        'LeftToolStripMenuItem
        '
        Me.LeftToolStripMenuItem.Image = CType(resources.GetObject("LeftToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LeftToolStripMenuItem.Name = "LeftToolStripMenuItem"
        Me.LeftToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.LeftToolStripMenuItem.Text = "Align Left"
        '
        'AlignRightToolStripMenuItem
        '
        Me.AlignRightToolStripMenuItem.Image = CType(resources.GetObject("AlignRightToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AlignRightToolStripMenuItem.Name = "AlignRightToolStripMenuItem"
        Me.AlignRightToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AlignRightToolStripMenuItem.Text = "Align Right"
        '
        'AlignCenterToolStripMenuItem
        '
        Me.AlignCenterToolStripMenuItem.Image = CType(resources.GetObject("AlignCenterToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AlignCenterToolStripMenuItem.Name = "AlignCenterToolStripMenuItem"
        Me.AlignCenterToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.AlignCenterToolStripMenuItem.Text = "Align Center"
        '
        'ToolStripSeparator55
        '
        Me.ToolStripSeparator55.Name = "ToolStripSeparator55"
        Me.ToolStripSeparator55.Size = New System.Drawing.Size(193, 6)
        '
        'WordsCountToolStripMenuItem
        '
        Me.WordsCountToolStripMenuItem.Name = "WordsCountToolStripMenuItem"
        Me.WordsCountToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.WordsCountToolStripMenuItem.Text = "Word Count"
        '
        'ToolStripDropDownButton8
        '
        Me.ToolStripDropDownButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        '
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
