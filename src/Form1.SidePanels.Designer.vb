Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list (its timers stop with the form).
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Recent Files")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("My Documents")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Computer")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Desktop")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bookmark")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Favorites")
        Me.ToolStripTextBox1Result.Name = "ToolStripTextBox1Result"
        Me.ToolStripTextBox1Result.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ToolStripTextBox1Result.Size = New System.Drawing.Size(277, 75)
        Me.ToolStripTextBox1Result.TabIndex = 0
        ' Mono widens the groups by its larger font; the table stays as wide as the panel that holds it.
        Me.TableLayoutPanel3Dictionary.MaximumSize = New System.Drawing.Size(354, 0)
        ' Mono sizes a ToolStripTextBox to its text; the minimum width keeps these boxes usable.
        Me.ToolStripTextBox1findtext.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.ToolStripTextBox1_wpspageno.TextBox.MinimumSize = New System.Drawing.Size(30, 0)
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel2)
        Me.GroupBox4.Controls.Add(Me.GroupBox3)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(6, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox4.Size = New System.Drawing.Size(342, 94)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Word"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ToolStrip7InputText)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 13)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(342, 40)
        Me.Panel2.TabIndex = 0
        '
        'ToolStrip7InputText
        '
        Me.ToolStrip7InputText.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip7InputText.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TextBox1MouseKey, Me.ToolStripButton9TextDictPast})
        Me.ToolStrip7InputText.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip7InputText.Name = "ToolStrip7InputText"
        Me.ToolStrip7InputText.Size = New System.Drawing.Size(162, 25)
        Me.ToolStrip7InputText.TabIndex = 0
        Me.ToolStrip7InputText.Text = "ToolStrip7"
        '
        'TextBox1MouseKey
        '
        Me.TextBox1MouseKey.Name = "TextBox1MouseKey"
        Me.TextBox1MouseKey.Size = New System.Drawing.Size(100, 25)
        ' Mono sizes a ToolStripTextBox to its text; the minimum width keeps the word box usable.
        Me.TextBox1MouseKey.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'ToolStripButton9TextDictPast
        '
        Me.ToolStripButton9TextDictPast.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton9TextDictPast.Name = "ToolStripButton9TextDictPast"
        Me.ToolStripButton9TextDictPast.Size = New System.Drawing.Size(39, 22)
        Me.ToolStripButton9TextDictPast.Text = "Paste"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox3.Location = New System.Drawing.Point(0, 53)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox3.Size = New System.Drawing.Size(342, 41)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Translate"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ToolStrip6)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(342, 28)
        Me.Panel1.TabIndex = 0
        '
        'ToolStrip6
        '
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox2GoogleDictionaryLang, Me.ToolStripComboBox2GoogleTransFrom, Me.ToolStripComboBox2GoogleTransTo, Me.ToolStripDropDownButton11GoogleTranslate})
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.Size = New System.Drawing.Size(342, 25)
        Me.ToolStrip6.TabIndex = 0
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'ToolStripComboBox2GoogleDictionaryLang
        '
        Me.ToolStripComboBox2GoogleDictionaryLang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox2GoogleDictionaryLang.Name = "ToolStripComboBox2GoogleDictionaryLang"
        Me.ToolStripComboBox2GoogleDictionaryLang.Size = New System.Drawing.Size(150, 25)
        '
        'ToolStripComboBox2GoogleTransFrom
        '
        Me.ToolStripComboBox2GoogleTransFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox2GoogleTransFrom.Name = "ToolStripComboBox2GoogleTransFrom"
        Me.ToolStripComboBox2GoogleTransFrom.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripComboBox2GoogleTransTo
        '
        Me.ToolStripComboBox2GoogleTransTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox2GoogleTransTo.Name = "ToolStripComboBox2GoogleTransTo"
        Me.ToolStripComboBox2GoogleTransTo.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripDropDownButton11GoogleTranslate
        '
        Me.ToolStripDropDownButton11GoogleTranslate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton11GoogleTranslate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TranslateToolStripMenuItem, Me.GoToolStripMenuItem, Me.ToolStripSeparator20, Me.ToolStripMenuItem10CacheDictionary, Me.ToolStripSeparator18, Me.ToolStripMenuItem10, Me.UseWebBrowserToolStripMenuItem1})
        Me.ToolStripDropDownButton11GoogleTranslate.Name = "ToolStripDropDownButton11GoogleTranslate"
        Me.ToolStripDropDownButton11GoogleTranslate.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripDropDownButton11GoogleTranslate.Text = "Tools"
        '
        'TranslateToolStripMenuItem
        '
        Me.TranslateToolStripMenuItem.Name = "TranslateToolStripMenuItem"
        Me.TranslateToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.TranslateToolStripMenuItem.Text = "Translate"
        '
        'GoToolStripMenuItem
        '
        Me.GoToolStripMenuItem.Name = "GoToolStripMenuItem"
        Me.GoToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.GoToolStripMenuItem.Text = "Go"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(165, 6)
        '
        'ToolStripMenuItem10CacheDictionary
        '
        Me.ToolStripMenuItem10CacheDictionary.Name = "ToolStripMenuItem10CacheDictionary"
        Me.ToolStripMenuItem10CacheDictionary.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem10CacheDictionary.Text = "Cache Dictionary"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(165, 6)
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem10.Text = "Dictionary"
        '
        'UseWebBrowserToolStripMenuItem1
        '
        Me.UseWebBrowserToolStripMenuItem1.Name = "UseWebBrowserToolStripMenuItem1"
        Me.UseWebBrowserToolStripMenuItem1.Size = New System.Drawing.Size(168, 22)
        Me.UseWebBrowserToolStripMenuItem1.Text = "Use Web Browser"
        '
        'TabControl4
        '
        Me.TabControl4.Controls.Add(Me.TabPage7)
        Me.TabControl4.Controls.Add(Me.TabPage3)
        Me.TabControl4.Controls.Add(Me.TabPage8)
        Me.TabControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl4.ImageList = Me.ImageList3Wordlist
        Me.TabControl4.Location = New System.Drawing.Point(6, 76)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(342, 194)
        Me.TabControl4.TabIndex = 2
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(334, 168)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Word List"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox2Dic, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.GroupBox5Wordllist, 0, 1)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(334, 168)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'GroupBox2Dic
        '
        Me.GroupBox2Dic.Controls.Add(Me.ToolStrip7)
        Me.GroupBox2Dic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2Dic.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2Dic.Name = "GroupBox2Dic"
        Me.GroupBox2Dic.Size = New System.Drawing.Size(328, 44)
        Me.GroupBox2Dic.TabIndex = 0
        Me.GroupBox2Dic.TabStop = False
        Me.GroupBox2Dic.Text = "Dictionary"
        '
        'ToolStrip7
        '
        Me.ToolStrip7.AutoSize = False
        Me.ToolStrip7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip7.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip7.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDictionaries, Me.ToolStripSeparator56, Me.ToolStripDropDownButton15})
        Me.ToolStrip7.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip7.Name = "ToolStrip7"
        Me.ToolStrip7.Size = New System.Drawing.Size(322, 25)
        Me.ToolStrip7.TabIndex = 0
        Me.ToolStrip7.Text = "ToolStrip7"
        '
        'ToolStripDictionaries
        '
        Me.ToolStripDictionaries.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripDictionaries.Name = "ToolStripDictionaries"
        Me.ToolStripDictionaries.Size = New System.Drawing.Size(150, 25)
        '
        'ToolStripSeparator56
        '
        Me.ToolStripSeparator56.Name = "ToolStripSeparator56"
        Me.ToolStripSeparator56.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton15
        '
        Me.ToolStripDropDownButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton15.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComboBox1Encoding, Me.DictionaryStudioToolStripMenuItem, Me.UpdatedEnglishWordListToolStripMenuItem})
        Me.ToolStripDropDownButton15.Name = "ToolStripDropDownButton15"
        Me.ToolStripDropDownButton15.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripDropDownButton15.Text = "Tools"
        '
        'ComboBox1Encoding
        '
        Me.ComboBox1Encoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1Encoding.Name = "ComboBox1Encoding"
        Me.ComboBox1Encoding.Size = New System.Drawing.Size(200, 23)
        Me.ComboBox1Encoding.ToolTipText = "Encoding"
        '
        'DictionaryStudioToolStripMenuItem
        '
        Me.DictionaryStudioToolStripMenuItem.Name = "DictionaryStudioToolStripMenuItem"
        Me.DictionaryStudioToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.DictionaryStudioToolStripMenuItem.Text = "Dictionary Studio"
        '
        'UpdatedEnglishWordListToolStripMenuItem
        '
        Me.UpdatedEnglishWordListToolStripMenuItem.Name = "UpdatedEnglishWordListToolStripMenuItem"
        Me.UpdatedEnglishWordListToolStripMenuItem.Size = New System.Drawing.Size(260, 22)
        Me.UpdatedEnglishWordListToolStripMenuItem.Text = "Updated English Word List"
        '
        'GroupBox5Wordllist
        '
        Me.GroupBox5Wordllist.Controls.Add(Me.ListBox1EnglishWord)
        Me.GroupBox5Wordllist.Controls.Add(Me.WebBrowser1)
        Me.GroupBox5Wordllist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5Wordllist.Location = New System.Drawing.Point(3, 53)
        Me.GroupBox5Wordllist.Name = "GroupBox5Wordllist"
        Me.GroupBox5Wordllist.Size = New System.Drawing.Size(328, 112)
        Me.GroupBox5Wordllist.TabIndex = 1
        Me.GroupBox5Wordllist.TabStop = False
        Me.GroupBox5Wordllist.Text = "Word List"
        '
        'ListBox1EnglishWord
        '
        Me.ListBox1EnglishWord.ContextMenuStrip = Me.ContextMenuStrip1Dictionary
        Me.ListBox1EnglishWord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1EnglishWord.FormattingEnabled = True
        Me.ListBox1EnglishWord.Location = New System.Drawing.Point(3, 16)
        Me.ListBox1EnglishWord.Name = "ListBox1EnglishWord"
        Me.ListBox1EnglishWord.Size = New System.Drawing.Size(322, 93)
        Me.ListBox1EnglishWord.TabIndex = 0
        '
        'ContextMenuStrip1Dictionary
        '
        Me.ContextMenuStrip1Dictionary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadSelectedTextToolStripMenuItem, Me.ToolStripSeparator17, Me.ToolStripMenuItem9, Me.CopySelectedTextToolStripMenuItem})
        Me.ContextMenuStrip1Dictionary.Name = "ContextMenuStrip1Dictionary"
        Me.ContextMenuStrip1Dictionary.Size = New System.Drawing.Size(175, 54)
        '
        'ReadSelectedTextToolStripMenuItem
        '
        Me.ReadSelectedTextToolStripMenuItem.Name = "ReadSelectedTextToolStripMenuItem"
        Me.ReadSelectedTextToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ReadSelectedTextToolStripMenuItem.Text = "Read Selected Text"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(171, 6)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(174, 22)
        Me.ToolStripMenuItem9.Text = "Search Online"
        '
        'CopySelectedTextToolStripMenuItem
        '
        Me.CopySelectedTextToolStripMenuItem.Name = "CopySelectedTextToolStripMenuItem"
        Me.CopySelectedTextToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.CopySelectedTextToolStripMenuItem.Text = "Copy Selected Text"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 16)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.TabIndex = 1
        Me.WebBrowser1.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.ListBox1WordPrediction)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(334, 168)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "Prediction"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ListBox1WordPrediction
        '
        Me.ListBox1WordPrediction.ContextMenuStrip = Me.ContextMenuStrip1Dictionary
        Me.ListBox1WordPrediction.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1WordPrediction.FormattingEnabled = True
        Me.ListBox1WordPrediction.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1WordPrediction.Name = "ListBox1WordPrediction"
        Me.ListBox1WordPrediction.Size = New System.Drawing.Size(334, 168)
        Me.ListBox1WordPrediction.TabIndex = 0
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.TableLayoutPanel4)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(334, 168)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = "Guess"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.ListBox1GuessWords, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(334, 168)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'ListBox1GuessWords
        '
        Me.ListBox1GuessWords.ContextMenuStrip = Me.ContextMenuStrip1Dictionary
        Me.ListBox1GuessWords.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1GuessWords.FormattingEnabled = True
        Me.ListBox1GuessWords.Location = New System.Drawing.Point(3, 16)
        Me.ListBox1GuessWords.Name = "ListBox1GuessWords"
        Me.ListBox1GuessWords.Size = New System.Drawing.Size(328, 149)
        Me.ListBox1GuessWords.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Guess Words"
        '
        'ImageList3Wordlist
        '
        Me.ImageList3Wordlist.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList3Wordlist.TransparentColor = System.Drawing.Color.Transparent
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FlowLayoutPanel2FileManager)
        Me.TabPage1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ImageKey = "folder.png"
        Me.TabPage1.Location = New System.Drawing.Point(23, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(346, 569)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Folder Manager"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel2FileManager
        '
        Me.FlowLayoutPanel2FileManager.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel2FileManager.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel2FileManager.Controls.Add(Me.SplitContainer3FM)
        Me.FlowLayoutPanel2FileManager.Location = New System.Drawing.Point(3, 6)
        Me.FlowLayoutPanel2FileManager.Name = "FlowLayoutPanel2FileManager"
        Me.FlowLayoutPanel2FileManager.Size = New System.Drawing.Size(340, 544)
        Me.FlowLayoutPanel2FileManager.TabIndex = 0
        '
        'SplitContainer3FM
        '
        Me.SplitContainer3FM.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3FM.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer3FM.Name = "SplitContainer3FM"
        Me.SplitContainer3FM.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3FM.Panel1
        '
        Me.SplitContainer3FM.Panel1.Controls.Add(Me.Label2)
        '
        'SplitContainer3FM.Panel2
        '
        Me.SplitContainer3FM.Panel2.Controls.Add(Me.TreeView1FolderManager)
        Me.SplitContainer3FM.Size = New System.Drawing.Size(332, 376)
        Me.SplitContainer3FM.SplitterDistance = 25
        Me.SplitContainer3FM.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Folder Manager"
        '
        'TreeView1FolderManager
        '
        Me.TreeView1FolderManager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1FolderManager.ImageIndex = 0
        Me.TreeView1FolderManager.ImageList = Me.ImageList2
        Me.TreeView1FolderManager.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1FolderManager.Name = "TreeView1FolderManager"
        TreeNode1.ImageIndex = 16
        TreeNode1.Name = "RecentFiles"
        TreeNode1.SelectedImageIndex = 16
        TreeNode1.Tag = "RecentFiles"
        TreeNode1.Text = "Recent Files"
        TreeNode2.ImageIndex = 7
        TreeNode2.Name = "MyDocument"
        TreeNode2.SelectedImageIndex = 7
        TreeNode2.Tag = "MyDocument"
        TreeNode2.Text = "My Documents"
        TreeNode3.ImageIndex = 8
        TreeNode3.Name = "Computer"
        TreeNode3.SelectedImageIndex = 8
        TreeNode3.Tag = "Computer"
        TreeNode3.Text = "Computer"
        TreeNode4.ImageIndex = 14
        TreeNode4.Name = "Desktop"
        TreeNode4.SelectedImageIndex = 14
        TreeNode4.Tag = "Desktop"
        TreeNode4.Text = "Desktop"
        TreeNode5.ImageIndex = 20
        TreeNode5.Name = "Bookmark"
        TreeNode5.SelectedImageIndex = 20
        TreeNode5.Tag = "Bookmark"
        TreeNode5.Text = "Bookmark"
        TreeNode6.ImageIndex = 0
        TreeNode6.Name = "IEFav"
        TreeNode6.SelectedImageIndex = 0
        TreeNode6.Tag = "IEFav"
        TreeNode6.Text = "Favorites"
        Me.TreeView1FolderManager.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6})
        Me.TreeView1FolderManager.SelectedImageIndex = 0
        Me.TreeView1FolderManager.ShowNodeToolTips = True
        Me.TreeView1FolderManager.Size = New System.Drawing.Size(332, 347)
        Me.TreeView1FolderManager.TabIndex = 0
        '
        'ImageList2
        '
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.FlowLayoutPanel2eBookresource)
        Me.TabPage6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage6.ImageKey = "book_open.png"
        Me.TabPage6.Location = New System.Drawing.Point(23, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(346, 569)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Resource"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel2eBookresource
        '
        Me.FlowLayoutPanel2eBookresource.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel2eBookresource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel2eBookresource.Controls.Add(Me.SplitContainer7eBook)
        Me.FlowLayoutPanel2eBookresource.Location = New System.Drawing.Point(3, 6)
        Me.FlowLayoutPanel2eBookresource.Name = "FlowLayoutPanel2eBookresource"
        Me.FlowLayoutPanel2eBookresource.Size = New System.Drawing.Size(340, 544)
        Me.FlowLayoutPanel2eBookresource.TabIndex = 0
        '
        'SplitContainer7eBook
        '
        Me.SplitContainer7eBook.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer7eBook.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer7eBook.Name = "SplitContainer7eBook"
        Me.SplitContainer7eBook.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer7eBook.Panel1
        '
        Me.SplitContainer7eBook.Panel1.Controls.Add(Me.GroupBox6)
        '
        'SplitContainer7eBook.Panel2
        '
        Me.SplitContainer7eBook.Panel2.AutoScroll = True
        Me.SplitContainer7eBook.Size = New System.Drawing.Size(332, 376)
        Me.SplitContainer7eBook.SplitterDistance = 50
        Me.SplitContainer7eBook.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel5)
        Me.GroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox6.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(332, 50)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Resource"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.ToolStrip7ebook)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(326, 31)
        Me.Panel5.TabIndex = 0
        '
        'ToolStrip7ebook
        '
        Me.ToolStrip7ebook.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip7ebook.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel7, Me.ToolStripComboBox2eBook, Me.ToolStripSeparator40, Me.ToolStripDropDownButton13})
        Me.ToolStrip7ebook.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip7ebook.Name = "ToolStrip7ebook"
        Me.ToolStrip7ebook.Size = New System.Drawing.Size(326, 25)
        Me.ToolStrip7ebook.TabIndex = 0
        Me.ToolStrip7ebook.Text = "ToolStrip7"
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(55, 22)
        Me.ToolStripLabel7.Text = "Resource"
        '
        'ToolStripComboBox2eBook
        '
        Me.ToolStripComboBox2eBook.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox2eBook.Name = "ToolStripComboBox2eBook"
        Me.ToolStripComboBox2eBook.Size = New System.Drawing.Size(150, 25)
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton13
        '
        Me.ToolStripDropDownButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripDropDownButton13.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1eBookNew, Me.ToolStripSeparator42, Me.ToolStripMenuItem1eBookNewItem, Me.AddCurrentOpenDocumentToolStripMenuItem, Me.ToolStripSeparator41, Me.ToolStripMenuItem1RemoveResource, Me.ToolStripMenuItem1EditResourceName})
        Me.ToolStripDropDownButton13.Name = "ToolStripDropDownButton13"
        Me.ToolStripDropDownButton13.Size = New System.Drawing.Size(47, 22)
        Me.ToolStripDropDownButton13.Text = "Tools"
        '
        'ToolStripMenuItem1eBookNew
        '
        Me.ToolStripMenuItem1eBookNew.Name = "ToolStripMenuItem1eBookNew"
        Me.ToolStripMenuItem1eBookNew.Size = New System.Drawing.Size(230, 22)
        Me.ToolStripMenuItem1eBookNew.Text = "New Resource"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(227, 6)
        '
        'ToolStripMenuItem1eBookNewItem
        '
        Me.ToolStripMenuItem1eBookNewItem.Name = "ToolStripMenuItem1eBookNewItem"
        Me.ToolStripMenuItem1eBookNewItem.Size = New System.Drawing.Size(230, 22)
        Me.ToolStripMenuItem1eBookNewItem.Text = "New Item"
        '
        'AddCurrentOpenDocumentToolStripMenuItem
        '
        Me.AddCurrentOpenDocumentToolStripMenuItem.Name = "AddCurrentOpenDocumentToolStripMenuItem"
        Me.AddCurrentOpenDocumentToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.AddCurrentOpenDocumentToolStripMenuItem.Text = "Add Current Open Document"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(227, 6)
        '
        'ToolStripMenuItem1RemoveResource
        '
        Me.ToolStripMenuItem1RemoveResource.Name = "ToolStripMenuItem1RemoveResource"
        Me.ToolStripMenuItem1RemoveResource.Size = New System.Drawing.Size(230, 22)
        Me.ToolStripMenuItem1RemoveResource.Text = "Remove Resource"
        '
        'ToolStripMenuItem1EditResourceName
        '
        Me.ToolStripMenuItem1EditResourceName.Name = "ToolStripMenuItem1EditResourceName"
        Me.ToolStripMenuItem1EditResourceName.Size = New System.Drawing.Size(230, 22)
        Me.ToolStripMenuItem1EditResourceName.Text = "Edit Resource Name"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.FlowLayoutPanel1)
        Me.TabPage9.Location = New System.Drawing.Point(23, 4)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(346, 569)
        Me.TabPage9.TabIndex = 3
        Me.TabPage9.Text = "AutoComplete"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.TableLayoutPanel5)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 6)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(208, 238)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox1AutoCompleteMeaning, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.SplitContainer3, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.SplitContainer4, 0, 2)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(200, 230)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'TextBox1AutoCompleteMeaning
        '
        Me.TextBox1AutoCompleteMeaning.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1AutoCompleteMeaning.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1AutoCompleteMeaning.Multiline = True
        Me.TextBox1AutoCompleteMeaning.Name = "TextBox1AutoCompleteMeaning"
        Me.TextBox1AutoCompleteMeaning.ReadOnly = True
        Me.TextBox1AutoCompleteMeaning.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1AutoCompleteMeaning.Size = New System.Drawing.Size(194, 44)
        Me.TextBox1AutoCompleteMeaning.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 53)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.ListBox1Autocomplete)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.Button1AutoCompleteInsert)
        Me.SplitContainer3.Size = New System.Drawing.Size(194, 114)
        Me.SplitContainer3.SplitterDistance = 82
        Me.SplitContainer3.TabIndex = 1
        '
        'ListBox1Autocomplete
        '
        Me.ListBox1Autocomplete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1Autocomplete.FormattingEnabled = True
        Me.ListBox1Autocomplete.Location = New System.Drawing.Point(0, 0)
        Me.ListBox1Autocomplete.Name = "ListBox1Autocomplete"
        Me.ListBox1Autocomplete.Size = New System.Drawing.Size(194, 82)
        Me.ListBox1Autocomplete.TabIndex = 0
        '
        'Button1AutoCompleteInsert
        '
        Me.Button1AutoCompleteInsert.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1AutoCompleteInsert.Location = New System.Drawing.Point(0, 0)
        Me.Button1AutoCompleteInsert.Name = "Button1AutoCompleteInsert"
        Me.Button1AutoCompleteInsert.Size = New System.Drawing.Size(194, 28)
        Me.Button1AutoCompleteInsert.TabIndex = 0
        Me.Button1AutoCompleteInsert.Text = "Insert"
        Me.Button1AutoCompleteInsert.UseVisualStyleBackColor = True
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.Location = New System.Drawing.Point(3, 173)
        Me.SplitContainer4.Name = "SplitContainer4"
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.GroupBox2)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.LinkLabel1)
        Me.SplitContainer4.Panel2.Controls.Add(Me.CheckBox1showallWordPrediction)
        Me.SplitContainer4.Size = New System.Drawing.Size(194, 54)
        Me.SplitContainer4.SplitterDistance = 110
        Me.SplitContainer4.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBox1AutocompleteDictionary)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(110, 54)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Dictionary"
        '
        'ComboBox1AutocompleteDictionary
        '
        Me.ComboBox1AutocompleteDictionary.Dock = System.Windows.Forms.DockStyle.Top
        Me.ComboBox1AutocompleteDictionary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1AutocompleteDictionary.FormattingEnabled = True
        Me.ComboBox1AutocompleteDictionary.Location = New System.Drawing.Point(3, 16)
        Me.ComboBox1AutocompleteDictionary.Name = "ComboBox1AutocompleteDictionary"
        Me.ComboBox1AutocompleteDictionary.Size = New System.Drawing.Size(104, 21)
        Me.ComboBox1AutocompleteDictionary.TabIndex = 0
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LinkLabel1.Location = New System.Drawing.Point(0, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(80, 30)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Help"
        '
        'CheckBox1showallWordPrediction
        '
        Me.CheckBox1showallWordPrediction.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CheckBox1showallWordPrediction.Location = New System.Drawing.Point(0, 30)
        Me.CheckBox1showallWordPrediction.Name = "CheckBox1showallWordPrediction"
        Me.CheckBox1showallWordPrediction.Size = New System.Drawing.Size(80, 24)
        Me.CheckBox1showallWordPrediction.TabIndex = 1
        Me.CheckBox1showallWordPrediction.Text = "Show all"
        Me.CheckBox1showallWordPrediction.UseVisualStyleBackColor = True
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(0, 108)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(1169, 3)
        Me.Splitter2.TabIndex = 3
        Me.Splitter2.TabStop = False
        '
        'Panel1Top
        '
        Me.Panel1Top.Controls.Add(Me.Panel1TopClient)
        Me.Panel1Top.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1Top.Location = New System.Drawing.Point(0, 0)
        Me.Panel1Top.Name = "Panel1Top"
        Me.Panel1Top.Size = New System.Drawing.Size(1169, 108)
        Me.Panel1Top.TabIndex = 2
        '
        'Panel1TopClient
        '
        Me.Panel1TopClient.Controls.Add(Me.GroupBox1)
        Me.Panel1TopClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1TopClient.Location = New System.Drawing.Point(0, 35)
        Me.Panel1TopClient.Name = "Panel1TopClient"
        Me.Panel1TopClient.Size = New System.Drawing.Size(1169, 73)
        Me.Panel1TopClient.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.SplitContainer2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1169, 73)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Address"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.TextBox1sPath)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.ToolStrip5)
        Me.SplitContainer2.Size = New System.Drawing.Size(1163, 54)
        Me.SplitContainer2.SplitterDistance = 1040
        Me.SplitContainer2.TabIndex = 0
        '
        'TextBox1sPath
        '
        Me.TextBox1sPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1sPath.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1sPath.Name = "TextBox1sPath"
        Me.TextBox1sPath.Size = New System.Drawing.Size(1040, 20)
        Me.TextBox1sPath.TabIndex = 0
        '
        'ToolStrip5
        '
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton25, Me.ToolStripButton26})
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.Size = New System.Drawing.Size(119, 25)
        Me.ToolStrip5.TabIndex = 0
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'ToolStripButton25
        '
        Me.ToolStripButton25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Size = New System.Drawing.Size(39, 22)
        Me.ToolStripButton25.Text = "Paste"
        '
        'ToolStripButton26
        '
        Me.ToolStripButton26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton26.Size = New System.Drawing.Size(26, 22)
        Me.ToolStripButton26.Text = "Go"
        '
        'TableLayoutPanel1
        '
    End Sub

End Class
