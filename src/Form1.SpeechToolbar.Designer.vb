Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TableLayoutPanel1.BackgroundImage = CType(resources.GetObject("TableLayoutPanel1.BackgroundImage"), System.Drawing.Image)
        Me.TableLayoutPanel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStrip2, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1169, 35)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackgroundImage = CType(resources.GetObject("ToolStrip1.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton2, Me.ToolStripLabel3, Me.ToolStripDropDownButton3, Me.ToolStripLabel1, Me.ToolStripComboBox1, Me.ToolStripSpWhileTypeComboBox2, Me.ToolStripLabel6, Me.ToolStripButton3, Me.ToolStripButton5, Me.ToolStripButton4, Me.ToolStripButton19, Me.ToolStripSeparator59, Me.ToolStripLabel2, Me.speedToolStripLabel9, Me.ToolStripButton18, Me.speckspeedToolStripProgressBar2, Me.ToolStripButton17, Me.ToolStripLabel5})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(935, 35)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenDocToolStripMenuItem6, Me.ToolStripSeparator24, Me.ToolStripMenuItem15, Me.ToolStripSeparator23, Me.SaveTextToAudioToolStripMenuItem7, Me.ToolStripMenuItem6, Me.ToolStripSeparator10, Me.RichTextDocumentToolStripMenuItem, Me.ReadFromPointerToolStripMenuItem, Me.CleanAllTextToolStripMenuItem, Me.WpsDocumentsToolStripMenuItem, Me.ToolStripSeparator5, Me.PlayToolStripMenuItem1, Me.PauseToolStripMenuItem1, Me.StopToolStripMenuItem1, Me.ResumeToolStripMenuItem7, Me.ToolStripSeparator4})
        Me.ToolStripDropDownButton2.Image = CType(resources.GetObject("ToolStripDropDownButton2.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(65, 32)
        Me.ToolStripDropDownButton2.Text = "Tools"
        '
        'OpenDocToolStripMenuItem6
        '
        Me.OpenDocToolStripMenuItem6.Image = CType(resources.GetObject("OpenDocToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.OpenDocToolStripMenuItem6.Name = "OpenDocToolStripMenuItem6"
        Me.OpenDocToolStripMenuItem6.Size = New System.Drawing.Size(264, 22)
        Me.OpenDocToolStripMenuItem6.Text = "Open Documents"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(261, 6)
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem16, Me.NETFrameworkSpeechRecognitionToolStripMenuItem})
        Me.ToolStripMenuItem15.Image = CType(resources.GetObject("ToolStripMenuItem15.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(264, 22)
        Me.ToolStripMenuItem15.Text = "Speech Control Engine"
        Me.ToolStripMenuItem15.Visible = False
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Checked = True
        Me.ToolStripMenuItem16.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(269, 22)
        Me.ToolStripMenuItem16.Text = ".NET Framework Speech.Synthesis"
        '
        'NETFrameworkSpeechRecognitionToolStripMenuItem
        '
        Me.NETFrameworkSpeechRecognitionToolStripMenuItem.Checked = True
        Me.NETFrameworkSpeechRecognitionToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NETFrameworkSpeechRecognitionToolStripMenuItem.Name = "NETFrameworkSpeechRecognitionToolStripMenuItem"
        Me.NETFrameworkSpeechRecognitionToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.NETFrameworkSpeechRecognitionToolStripMenuItem.Text = ".NET Framework Speech.Recognition"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(261, 6)
        Me.ToolStripSeparator23.Visible = False
        '
        'SaveTextToAudioToolStripMenuItem7
        '
        Me.SaveTextToAudioToolStripMenuItem7.Image = CType(resources.GetObject("SaveTextToAudioToolStripMenuItem7.Image"), System.Drawing.Image)
        Me.SaveTextToAudioToolStripMenuItem7.Name = "SaveTextToAudioToolStripMenuItem7"
        Me.SaveTextToAudioToolStripMenuItem7.Size = New System.Drawing.Size(264, 22)
        Me.SaveTextToAudioToolStripMenuItem7.Text = "Save Text To Audio Books"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7, Me.ToolStripMenuItem8})
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(264, 22)
        Me.ToolStripMenuItem6.Text = "Speech Recognition"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = CType(resources.GetObject("ToolStripMenuItem7.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(247, 22)
        Me.ToolStripMenuItem7.Text = "Wave Audio File ( *.wav ) To Text"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = CType(resources.GetObject("ToolStripMenuItem8.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(247, 22)
        Me.ToolStripMenuItem8.Text = "Voice To Text"
        Me.ToolStripMenuItem8.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(261, 6)
        '
        'RichTextDocumentToolStripMenuItem
        '
        Me.RichTextDocumentToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1TypingEcho, Me.TextFiletxtEncodingToolStripMenuItem, Me.AutoCompleteAndMeaningToolStripMenuItem})
        Me.RichTextDocumentToolStripMenuItem.Image = CType(resources.GetObject("RichTextDocumentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RichTextDocumentToolStripMenuItem.Name = "RichTextDocumentToolStripMenuItem"
        Me.RichTextDocumentToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.RichTextDocumentToolStripMenuItem.Text = "RichText Document"
        '
        'ToolStripMenuItem1TypingEcho
        '
        Me.ToolStripMenuItem1TypingEcho.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RichTextDocumentToolStripMenuItem2, Me.ToolStripMenuItem1Typingandspeak, Me.ByLetterToolStripMenuItemByletter, Me.SentencePressFullStopButtonToolStripMenuItem, Me.ParagraphPressEnterKeyToolStripMenuItem, Me.ToolStripSeparator51, Me.RichTextDocumentWithDictionaryToolStripMenuItem, Me.SpeakWhenTextMatchDictionaryToolStripMenuItem, Me.SkipSingleCharactersToolStripMenuItem})
        Me.ToolStripMenuItem1TypingEcho.Name = "ToolStripMenuItem1TypingEcho"
        Me.ToolStripMenuItem1TypingEcho.Size = New System.Drawing.Size(273, 22)
        Me.ToolStripMenuItem1TypingEcho.Text = "Typing Echo, Text is read as it is typed"
        '
        'RichTextDocumentToolStripMenuItem2
        '
        Me.RichTextDocumentToolStripMenuItem2.BackColor = System.Drawing.Color.White
        Me.RichTextDocumentToolStripMenuItem2.Enabled = False
        Me.RichTextDocumentToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.RichTextDocumentToolStripMenuItem2.Image = CType(resources.GetObject("RichTextDocumentToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.RichTextDocumentToolStripMenuItem2.Name = "RichTextDocumentToolStripMenuItem2"
        Me.RichTextDocumentToolStripMenuItem2.Size = New System.Drawing.Size(290, 22)
        Me.RichTextDocumentToolStripMenuItem2.Text = "RichText Document"
        '
        'ToolStripMenuItem1Typingandspeak
        '
        Me.ToolStripMenuItem1Typingandspeak.Name = "ToolStripMenuItem1Typingandspeak"
        Me.ToolStripMenuItem1Typingandspeak.Size = New System.Drawing.Size(290, 22)
        Me.ToolStripMenuItem1Typingandspeak.Text = "Words, Press space bar"
        Me.ToolStripMenuItem1Typingandspeak.Visible = False
        '
        'ByLetterToolStripMenuItemByletter
        '
        Me.ByLetterToolStripMenuItemByletter.Name = "ByLetterToolStripMenuItemByletter"
        Me.ByLetterToolStripMenuItemByletter.Size = New System.Drawing.Size(290, 22)
        Me.ByLetterToolStripMenuItemByletter.Text = "By letter, Text is Latin characters"
        '
        'SentencePressFullStopButtonToolStripMenuItem
        '
        Me.SentencePressFullStopButtonToolStripMenuItem.Checked = True
        Me.SentencePressFullStopButtonToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SentencePressFullStopButtonToolStripMenuItem.Name = "SentencePressFullStopButtonToolStripMenuItem"
        Me.SentencePressFullStopButtonToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.SentencePressFullStopButtonToolStripMenuItem.Text = "Sentences, Press full stop  ."
        Me.SentencePressFullStopButtonToolStripMenuItem.Visible = False
        '
        'ParagraphPressEnterKeyToolStripMenuItem
        '
        Me.ParagraphPressEnterKeyToolStripMenuItem.Checked = True
        Me.ParagraphPressEnterKeyToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ParagraphPressEnterKeyToolStripMenuItem.Name = "ParagraphPressEnterKeyToolStripMenuItem"
        Me.ParagraphPressEnterKeyToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ParagraphPressEnterKeyToolStripMenuItem.Text = "Paragraph, Press Enter Key"
        '
        'ToolStripSeparator51
        '
        Me.ToolStripSeparator51.Name = "ToolStripSeparator51"
        Me.ToolStripSeparator51.Size = New System.Drawing.Size(287, 6)
        '
        'RichTextDocumentWithDictionaryToolStripMenuItem
        '
        Me.RichTextDocumentWithDictionaryToolStripMenuItem.BackColor = System.Drawing.Color.White
        Me.RichTextDocumentWithDictionaryToolStripMenuItem.Enabled = False
        Me.RichTextDocumentWithDictionaryToolStripMenuItem.Image = CType(resources.GetObject("RichTextDocumentWithDictionaryToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RichTextDocumentWithDictionaryToolStripMenuItem.Name = "RichTextDocumentWithDictionaryToolStripMenuItem"
        Me.RichTextDocumentWithDictionaryToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.RichTextDocumentWithDictionaryToolStripMenuItem.Text = "RichText Document with AutoComplete"
        '
        'SpeakWhenTextMatchDictionaryToolStripMenuItem
        '
        Me.SpeakWhenTextMatchDictionaryToolStripMenuItem.Checked = True
        Me.SpeakWhenTextMatchDictionaryToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SpeakWhenTextMatchDictionaryToolStripMenuItem.Name = "SpeakWhenTextMatchDictionaryToolStripMenuItem"
        Me.SpeakWhenTextMatchDictionaryToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.SpeakWhenTextMatchDictionaryToolStripMenuItem.Text = "Speak When Text Match Word Prediction"
        '
        'SkipSingleCharactersToolStripMenuItem
        '
        Me.SkipSingleCharactersToolStripMenuItem.Checked = True
        Me.SkipSingleCharactersToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SkipSingleCharactersToolStripMenuItem.Name = "SkipSingleCharactersToolStripMenuItem"
        Me.SkipSingleCharactersToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.SkipSingleCharactersToolStripMenuItem.Text = "Skip Single Characters ( speak )"
        '
        'TextFiletxtEncodingToolStripMenuItem
        '
        Me.TextFiletxtEncodingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EncodingListToolStripComboBox2})
        Me.TextFiletxtEncodingToolStripMenuItem.Name = "TextFiletxtEncodingToolStripMenuItem"
        Me.TextFiletxtEncodingToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.TextFiletxtEncodingToolStripMenuItem.Text = "Text File ( *.txt ) Encoding"
        '
        'EncodingListToolStripComboBox2
        '
        Me.EncodingListToolStripComboBox2.AutoSize = False
        Me.EncodingListToolStripComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EncodingListToolStripComboBox2.Name = "EncodingListToolStripComboBox2"
        Me.EncodingListToolStripComboBox2.Size = New System.Drawing.Size(150, 23)
        '
        'AutoCompleteAndMeaningToolStripMenuItem
        '
        Me.AutoCompleteAndMeaningToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnableToolStripMenuItem})
        Me.AutoCompleteAndMeaningToolStripMenuItem.Name = "AutoCompleteAndMeaningToolStripMenuItem"
        Me.AutoCompleteAndMeaningToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.AutoCompleteAndMeaningToolStripMenuItem.Text = "AutoComplete and Meaning"
        '
        'EnableToolStripMenuItem
        '
        Me.EnableToolStripMenuItem.Checked = True
        Me.EnableToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnableToolStripMenuItem.Name = "EnableToolStripMenuItem"
        Me.EnableToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.EnableToolStripMenuItem.Text = "Enable"
        '
        'ReadFromPointerToolStripMenuItem
        '
        Me.ReadFromPointerToolStripMenuItem.Name = "ReadFromPointerToolStripMenuItem"
        Me.ReadFromPointerToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ReadFromPointerToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.ReadFromPointerToolStripMenuItem.Text = "Start Read From Pointer Position"
        '
        'CleanAllTextToolStripMenuItem
        '
        Me.CleanAllTextToolStripMenuItem.Name = "CleanAllTextToolStripMenuItem"
        Me.CleanAllTextToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.CleanAllTextToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.CleanAllTextToolStripMenuItem.Text = "Clear All Text"
        '
        'WpsDocumentsToolStripMenuItem
        '
        Me.WpsDocumentsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UseWebBrowserToolStripMenuItem})
        Me.WpsDocumentsToolStripMenuItem.Image = CType(resources.GetObject("WpsDocumentsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WpsDocumentsToolStripMenuItem.Name = "WpsDocumentsToolStripMenuItem"
        Me.WpsDocumentsToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.WpsDocumentsToolStripMenuItem.Text = "XPS Document"
        '
        'UseWebBrowserToolStripMenuItem
        '
        Me.UseWebBrowserToolStripMenuItem.Name = "UseWebBrowserToolStripMenuItem"
        Me.UseWebBrowserToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.UseWebBrowserToolStripMenuItem.Text = "View using web browser"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(261, 6)
        '
        'PlayToolStripMenuItem1
        '
        Me.PlayToolStripMenuItem1.Image = CType(resources.GetObject("PlayToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PlayToolStripMenuItem1.Name = "PlayToolStripMenuItem1"
        Me.PlayToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.PlayToolStripMenuItem1.Size = New System.Drawing.Size(264, 22)
        Me.PlayToolStripMenuItem1.Text = "Read All"
        '
        'PauseToolStripMenuItem1
        '
        Me.PauseToolStripMenuItem1.Image = CType(resources.GetObject("PauseToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PauseToolStripMenuItem1.Name = "PauseToolStripMenuItem1"
        Me.PauseToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.PauseToolStripMenuItem1.Size = New System.Drawing.Size(264, 22)
        Me.PauseToolStripMenuItem1.Text = "Pause"
        '
        'StopToolStripMenuItem1
        '
        Me.StopToolStripMenuItem1.Image = CType(resources.GetObject("StopToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.StopToolStripMenuItem1.Name = "StopToolStripMenuItem1"
        Me.StopToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.StopToolStripMenuItem1.Size = New System.Drawing.Size(264, 22)
        Me.StopToolStripMenuItem1.Text = "Stop"
        '
        'ResumeToolStripMenuItem7
        '
        Me.ResumeToolStripMenuItem7.Name = "ResumeToolStripMenuItem7"
        Me.ResumeToolStripMenuItem7.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.ResumeToolStripMenuItem7.Size = New System.Drawing.Size(264, 22)
        Me.ResumeToolStripMenuItem7.Text = "Resume"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(261, 6)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.Silver
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(10, 32)
        Me.ToolStripLabel3.Text = "|"
        '
        'ToolStripDropDownButton3
        '
        Me.ToolStripDropDownButton3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuTTSXP, Me.ToolStripMenutTTS7Vista, Me.ToolStripMenuTTS64bit})
        Me.ToolStripDropDownButton3.Image = CType(resources.GetObject("ToolStripDropDownButton3.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton3.Name = "ToolStripDropDownButton3"
        Me.ToolStripDropDownButton3.Size = New System.Drawing.Size(65, 32)
        Me.ToolStripDropDownButton3.Text = "Panel"
        '
        'ToolStripMenuTTSXP
        '
        Me.ToolStripMenuTTSXP.Image = CType(resources.GetObject("ToolStripMenuTTSXP.Image"), System.Drawing.Image)
        Me.ToolStripMenuTTSXP.Name = "ToolStripMenuTTSXP"
        Me.ToolStripMenuTTSXP.Size = New System.Drawing.Size(284, 22)
        Me.ToolStripMenuTTSXP.Text = "Text To Speech ( XP )"
        '
        'ToolStripMenutTTS7Vista
        '
        Me.ToolStripMenutTTS7Vista.Image = CType(resources.GetObject("ToolStripMenutTTS7Vista.Image"), System.Drawing.Image)
        Me.ToolStripMenutTTS7Vista.Name = "ToolStripMenutTTS7Vista"
        Me.ToolStripMenutTTS7Vista.Size = New System.Drawing.Size(284, 22)
        Me.ToolStripMenutTTS7Vista.Text = "Text To Speech ( 7 / Vista ) ( AnyCPU )"
        '
        'ToolStripMenuTTS64bit
        '
        Me.ToolStripMenuTTS64bit.Image = CType(resources.GetObject("ToolStripMenuTTS64bit.Image"), System.Drawing.Image)
        Me.ToolStripMenuTTS64bit.Name = "ToolStripMenuTTS64bit"
        Me.ToolStripMenuTTS64bit.Size = New System.Drawing.Size(284, 22)
        Me.ToolStripMenuTTS64bit.Text = "Text To Speech ( 64 bit OS ) ( 32bit TTS )"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Image = CType(resources.GetObject("ToolStripLabel1.Image"), System.Drawing.Image)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(36, 32)
        Me.ToolStripLabel1.Text = "tts"
        Me.ToolStripLabel1.ToolTipText = "Text To Speech Engine"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.AutoSize = False
        Me.ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(50, 23)
        '
        'ToolStripSpWhileTypeComboBox2
        '
        Me.ToolStripSpWhileTypeComboBox2.AutoSize = False
        Me.ToolStripSpWhileTypeComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripSpWhileTypeComboBox2.Name = "ToolStripSpWhileTypeComboBox2"
        Me.ToolStripSpWhileTypeComboBox2.Size = New System.Drawing.Size(190, 23)
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.ForeColor = System.Drawing.Color.Silver
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(10, 32)
        Me.ToolStripLabel6.Text = "|"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(53, 32)
        Me.ToolStripButton3.Text = "Read"
        Me.ToolStripButton3.ToolTipText = "Read [ F5 ]"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Enabled = False
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(97, 32)
        Me.ToolStripButton5.Text = "Stop Reading"
        Me.ToolStripButton5.ToolTipText = "Stop Reading [ F9 ]"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Enabled = False
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(58, 32)
        Me.ToolStripButton4.Text = "Pause"
        Me.ToolStripButton4.ToolTipText = "Pause [ F8 ]"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.Enabled = False
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(69, 32)
        Me.ToolStripButton19.Text = "Resume"
        Me.ToolStripButton19.ToolTipText = "Resume [ F10 ]"
        '
        'ToolStripSeparator59
        '
        Me.ToolStripSeparator59.AutoSize = False
        Me.ToolStripSeparator59.Name = "ToolStripSeparator59"
        Me.ToolStripSeparator59.Size = New System.Drawing.Size(6, 15)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(30, 32)
        Me.ToolStripLabel2.Text = "Rate"
        Me.ToolStripLabel2.ToolTipText = "Speak Rate"
        '
        'speedToolStripLabel9
        '
        Me.speedToolStripLabel9.Name = "speedToolStripLabel9"
        Me.speedToolStripLabel9.Size = New System.Drawing.Size(13, 32)
        Me.speedToolStripLabel9.Text = "0"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(23, 32)
        Me.ToolStripButton18.Text = "Speech Rate - slower"
        '
        'speckspeedToolStripProgressBar2
        '
        Me.speckspeedToolStripProgressBar2.AutoSize = False
        Me.speckspeedToolStripProgressBar2.Maximum = 20
        Me.speckspeedToolStripProgressBar2.Name = "speckspeedToolStripProgressBar2"
        Me.speckspeedToolStripProgressBar2.Size = New System.Drawing.Size(30, 20)
        Me.speckspeedToolStripProgressBar2.Step = 1
        Me.speckspeedToolStripProgressBar2.Value = 10
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(23, 32)
        Me.ToolStripButton17.Text = "Speech Rate - faster"
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.ForeColor = System.Drawing.Color.Silver
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(10, 32)
        Me.ToolStripLabel5.Text = "|"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackgroundImage = CType(resources.GetObject("ToolStrip2.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton4, Me.ToolStripProgressBar1})
        Me.ToolStrip2.Location = New System.Drawing.Point(935, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip2.Size = New System.Drawing.Size(234, 35)
        Me.ToolStrip2.TabIndex = 2
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripDropDownButton4
        '
        Me.ToolStripDropDownButton4.AutoToolTip = False
        Me.ToolStripDropDownButton4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HowToUseToolStripMenuItem, Me.ToolStripSeparator6, Me.BuyNowToolStripMenuItem, Me.ToolStripSeparator7, Me.AboutToolStripMenuItem})
        Me.ToolStripDropDownButton4.Image = CType(resources.GetObject("ToolStripDropDownButton4.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton4.Name = "ToolStripDropDownButton4"
        Me.ToolStripDropDownButton4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripDropDownButton4.Size = New System.Drawing.Size(61, 32)
        Me.ToolStripDropDownButton4.Text = "Help"
        Me.ToolStripDropDownButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'HowToUseToolStripMenuItem
        '
        Me.HowToUseToolStripMenuItem.Image = CType(resources.GetObject("HowToUseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HowToUseToolStripMenuItem.Name = "HowToUseToolStripMenuItem"
        Me.HowToUseToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.HowToUseToolStripMenuItem.Text = "Online Guide"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(140, 6)
        '
        'BuyNowToolStripMenuItem
        '
        Me.BuyNowToolStripMenuItem.Name = "BuyNowToolStripMenuItem"
        Me.BuyNowToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.BuyNowToolStripMenuItem.Text = "Purchase "
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(140, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = CType(resources.GetObject("AboutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.AutoSize = False
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 18)
        Me.ToolStripProgressBar1.Step = 1
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 730)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1169, 3)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'ContextMenuStrip1TabPageCtrl
        '
        Me.ContextMenuStrip1TabPageCtrl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9CloseTabPage})
        Me.ContextMenuStrip1TabPageCtrl.Name = "ContextMenuStrip1TabPageCtrl"
        Me.ContextMenuStrip1TabPageCtrl.Size = New System.Drawing.Size(207, 26)
        '
        'ToolStripMenuItem9CloseTabPage
        '
        Me.ToolStripMenuItem9CloseTabPage.Name = "ToolStripMenuItem9CloseTabPage"
        Me.ToolStripMenuItem9CloseTabPage.Size = New System.Drawing.Size(206, 22)
        Me.ToolStripMenuItem9CloseTabPage.Text = "Closed Selected Tabpage"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton1.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton1.Text = "Speech Control"
        '
        'PlayToolStripMenuItem
        '
        Me.PlayToolStripMenuItem.Name = "PlayToolStripMenuItem"
        Me.PlayToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.PlayToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.PlayToolStripMenuItem.Text = "Read &All"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.StopToolStripMenuItem.Text = "Stop"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(156, 6)
        '
        'PauseToolStripMenuItem
        '
        Me.PauseToolStripMenuItem.Name = "PauseToolStripMenuItem"
        Me.PauseToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.PauseToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.PauseToolStripMenuItem.Text = "Pause"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem2.Text = "Read From Here"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem3.Text = "Read Selected"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(156, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem4.Text = "Forward"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = resources.GetString("OpenFileDialog1.Filter")
        Me.OpenFileDialog1.Title = "File Manager"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Rich Text|*.rtf|Text File|*.txt"
        Me.SaveFileDialog1.Title = "Saving Text Document"
        '
        'FontDialog1
        '
        Me.FontDialog1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.ShowColor = True
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.FullOpen = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Document = Me.PrintDocument1
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'SaveFileDialog2
        '
        Me.SaveFileDialog2.FileName = "TextSounded.wav"
        Me.SaveFileDialog2.Filter = "Wave File|*.wav"
        Me.SaveFileDialog2.Title = "Save Text As Wave Audio File"
        '
        'FontDialog2
        '
        Me.FontDialog2.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontDialog2.ShowColor = True
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "Image Files(*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|All files (*.*)|*.*"
        '
        'ContextMenuStrip1RTFtxt
        '
        Me.ContextMenuStrip1RTFtxt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9Copy, Me.ToolStripMenuItem9Cut, Me.ToolStripSeparator11, Me.ToolStripMenuItem9Paste, Me.ToolStripMenuItem9Picture, Me.ToolStripMenuItem9Date, Me.ToolStripSeparator13, Me.ToolStripMenuItem9Undo, Me.ToolStripMenuItem9Redo, Me.ToolStripSeparator15, Me.ToolStripMenuItem9Bullet, Me.ToolStripMenuItem9FontStyle, Me.ToolStripMenuItem9Color, Me.ToolStripMenuItem1Alignment, Me.ToolStripSeparator38, Me.ToolStripMenuItem1StartReadFromHere, Me.ToolStripSeparator53, Me.ClearAllTextToolStripMenuItem, Me.SelectAllToolStripMenuItem})
        Me.ContextMenuStrip1RTFtxt.Name = "ContextMenuStrip1RTFtxt"
        Me.ContextMenuStrip1RTFtxt.Size = New System.Drawing.Size(187, 342)
        '
        'ToolStripMenuItem9Copy
        '
        Me.ToolStripMenuItem9Copy.Image = CType(resources.GetObject("ToolStripMenuItem9Copy.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9Copy.Name = "ToolStripMenuItem9Copy"
        Me.ToolStripMenuItem9Copy.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem9Copy.Text = "Copy"
        '
        'ToolStripMenuItem9Cut
        '
        Me.ToolStripMenuItem9Cut.Image = CType(resources.GetObject("ToolStripMenuItem9Cut.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9Cut.Name = "ToolStripMenuItem9Cut"
        Me.ToolStripMenuItem9Cut.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem9Cut.Text = "Cut"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(183, 6)
        '
        'ToolStripMenuItem9Paste
        '
        Me.ToolStripMenuItem9Paste.Image = CType(resources.GetObject("ToolStripMenuItem9Paste.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9Paste.Name = "ToolStripMenuItem9Paste"
        Me.ToolStripMenuItem9Paste.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem9Paste.Text = "Paste"
        '
        'ToolStripMenuItem9Picture
        '
        Me.ToolStripMenuItem9Picture.Image = CType(resources.GetObject("ToolStripMenuItem9Picture.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9Picture.Name = "ToolStripMenuItem9Picture"
        Me.ToolStripMenuItem9Picture.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem9Picture.Text = "Insert Picture"
        '
        'ToolStripMenuItem9Date
        '
        Me.ToolStripMenuItem9Date.Name = "ToolStripMenuItem9Date"
        Me.ToolStripMenuItem9Date.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem9Date.Text = "Insert Date"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(183, 6)
        '
        'ToolStripMenuItem9Undo
        '
        Me.ToolStripMenuItem9Undo.Image = CType(resources.GetObject("ToolStripMenuItem9Undo.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9Undo.Name = "ToolStripMenuItem9Undo"
        Me.ToolStripMenuItem9Undo.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem9Undo.Text = "Undo"
        '
        'ToolStripMenuItem9Redo
        '
        Me.ToolStripMenuItem9Redo.Image = CType(resources.GetObject("ToolStripMenuItem9Redo.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9Redo.Name = "ToolStripMenuItem9Redo"
        Me.ToolStripMenuItem9Redo.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem9Redo.Text = "Redo"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(183, 6)
        '
        'ToolStripMenuItem9Bullet
        '
        Me.ToolStripMenuItem9Bullet.Name = "ToolStripMenuItem9Bullet"
        Me.ToolStripMenuItem9Bullet.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem9Bullet.Text = "Bullet"
        '
        'ToolStripMenuItem9FontStyle
        '
        Me.ToolStripMenuItem9FontStyle.Image = CType(resources.GetObject("ToolStripMenuItem9FontStyle.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9FontStyle.Name = "ToolStripMenuItem9FontStyle"
        Me.ToolStripMenuItem9FontStyle.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem9FontStyle.Text = "Font Style"
        '
        'ToolStripMenuItem9Color
        '
        Me.ToolStripMenuItem9Color.Image = CType(resources.GetObject("ToolStripMenuItem9Color.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9Color.Name = "ToolStripMenuItem9Color"
        Me.ToolStripMenuItem9Color.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem9Color.Text = "Color"
        '
        'ToolStripMenuItem1Alignment
        '
        Me.ToolStripMenuItem1Alignment.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1Left, Me.ToolStripMenuItem1Right, Me.ToolStripMenuItem1Center})
        Me.ToolStripMenuItem1Alignment.Name = "ToolStripMenuItem1Alignment"
        Me.ToolStripMenuItem1Alignment.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem1Alignment.Text = "Alignment"
        '
        'ToolStripMenuItem1Left
        '
        Me.ToolStripMenuItem1Left.Image = CType(resources.GetObject("ToolStripMenuItem1Left.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1Left.Name = "ToolStripMenuItem1Left"
        Me.ToolStripMenuItem1Left.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem1Left.Text = "Left"
        '
        'ToolStripMenuItem1Right
        '
        Me.ToolStripMenuItem1Right.Image = CType(resources.GetObject("ToolStripMenuItem1Right.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1Right.Name = "ToolStripMenuItem1Right"
        Me.ToolStripMenuItem1Right.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem1Right.Text = "Right"
        '
        'ToolStripMenuItem1Center
        '
        Me.ToolStripMenuItem1Center.Image = CType(resources.GetObject("ToolStripMenuItem1Center.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1Center.Name = "ToolStripMenuItem1Center"
        Me.ToolStripMenuItem1Center.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem1Center.Text = "Center"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(183, 6)
        '
        'ToolStripMenuItem1StartReadFromHere
        '
        Me.ToolStripMenuItem1StartReadFromHere.Image = CType(resources.GetObject("ToolStripMenuItem1StartReadFromHere.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1StartReadFromHere.Name = "ToolStripMenuItem1StartReadFromHere"
        Me.ToolStripMenuItem1StartReadFromHere.Size = New System.Drawing.Size(186, 22)
        Me.ToolStripMenuItem1StartReadFromHere.Text = "Start Read From Here"
        '
        'ToolStripSeparator53
        '
        Me.ToolStripSeparator53.Name = "ToolStripSeparator53"
        Me.ToolStripSeparator53.Size = New System.Drawing.Size(183, 6)
        '
        'ClearAllTextToolStripMenuItem
        '
        Me.ClearAllTextToolStripMenuItem.Name = "ClearAllTextToolStripMenuItem"
        Me.ClearAllTextToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ClearAllTextToolStripMenuItem.Text = "Clear All Text"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'Timer1TypingSpeed
        '
        Me.Timer1TypingSpeed.Enabled = True
        Me.Timer1TypingSpeed.Interval = 60000
        '
        'Panel1bg2
        '
        Me.Panel1bg2.Controls.Add(Me.SplitContainer4bottom)
        Me.Panel1bg2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1bg2.Location = New System.Drawing.Point(0, 733)
        Me.Panel1bg2.Name = "Panel1bg2"
        Me.Panel1bg2.Size = New System.Drawing.Size(1169, 29)
        Me.Panel1bg2.TabIndex = 3
        '
        'SplitContainer4bottom
        '
        Me.SplitContainer4bottom.BackColor = System.Drawing.Color.White
        Me.SplitContainer4bottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4bottom.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer4bottom.IsSplitterFixed = True
        Me.SplitContainer4bottom.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4bottom.Name = "SplitContainer4bottom"
        '
        'SplitContainer4bottom.Panel1
        '
        Me.SplitContainer4bottom.Panel1.Controls.Add(Me.ToolStrip7Bottom)
        '
        'SplitContainer4bottom.Panel2
        '
        Me.SplitContainer4bottom.Panel2.Controls.Add(Me.ToolStrip7Bottom2)
        Me.SplitContainer4bottom.Size = New System.Drawing.Size(1169, 29)
        Me.SplitContainer4bottom.SplitterDistance = 793
        Me.SplitContainer4bottom.SplitterWidth = 1
        Me.SplitContainer4bottom.TabIndex = 0
        '
        'ToolStrip7Bottom
        '
        Me.ToolStrip7Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip7Bottom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip7Bottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabelDemotimer, Me.ToolStripSeparator28, Me.ToolStripSplitButton1SpeechRate, Me.ToolStripSeparator29, Me.ToolStripLabel7isLicensed, Me.ToolStripSeparator30, Me.ToolStripLabel7LanConnetion, Me.ToolStripSeparator31, Me.ToolStripLabel7StatueText})
        Me.ToolStrip7Bottom.Location = New System.Drawing.Point(0, 4)
        Me.ToolStrip7Bottom.Name = "ToolStrip7Bottom"
        Me.ToolStrip7Bottom.Size = New System.Drawing.Size(793, 25)
        Me.ToolStrip7Bottom.TabIndex = 0
        Me.ToolStrip7Bottom.Text = "ToolStrip7"
        '
        'ToolStripLabelDemotimer
        '
        Me.ToolStripLabelDemotimer.Name = "ToolStripLabelDemotimer"
        Me.ToolStripLabelDemotimer.Size = New System.Drawing.Size(82, 22)
        Me.ToolStripLabelDemotimer.Text = "demo counter"
        Me.ToolStripLabelDemotimer.Visible = False
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 25)
        '
    End Sub
End Class
