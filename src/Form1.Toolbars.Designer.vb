Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'ToolStripDropDownButton8
        '
        Me.ToolStripDropDownButton8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintToolStripMenuItem, Me.ToolStripMenuItem5, Me.PrintPreviewToolStripMenuItem, Me.ToolStripSeparator14, Me.PrintFormToolStripMenuItem})
        Me.ToolStripDropDownButton8.Image = CType(resources.GetObject("ToolStripDropDownButton8.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton8.Name = "ToolStripDropDownButton8"
        Me.ToolStripDropDownButton8.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripDropDownButton8.Text = "Printing"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.PrintToolStripMenuItem.Text = "Page Setup"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem5.Text = "Printer Setup"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Preview"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(139, 6)
        '
        'PrintFormToolStripMenuItem
        '
        Me.PrintFormToolStripMenuItem.Name = "PrintFormToolStripMenuItem"
        Me.PrintFormToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.PrintFormToolStripMenuItem.Text = "Print"
        '
        'ToolStripSplitButton1Findrtftext
        '
        Me.ToolStripSplitButton1Findrtftext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1Findrtftext.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1findtext})
        Me.ToolStripSplitButton1Findrtftext.Image = CType(resources.GetObject("ToolStripSplitButton1Findrtftext.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1Findrtftext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1Findrtftext.Name = "ToolStripSplitButton1Findrtftext"
        Me.ToolStripSplitButton1Findrtftext.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1Findrtftext.Text = "Find"
        '
        'ToolStripTextBox1findtext
        '
        Me.ToolStripTextBox1findtext.Name = "ToolStripTextBox1findtext"
        Me.ToolStripTextBox1findtext.Size = New System.Drawing.Size(100, 23)
        Me.ToolStripTextBox1findtext.ToolTipText = "enter text to look for"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButtonRecognition
        '
        Me.ToolStripSplitButtonRecognition.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TestToolStripMenuItemDictationDefault, Me.ToolStripMenuItemEnglishDictionary, Me.ToolStripSeparator50, Me.AudioWaveToTextToolStripMenuItem})
        Me.ToolStripSplitButtonRecognition.Image = CType(resources.GetObject("ToolStripSplitButtonRecognition.Image"), System.Drawing.Image)
        Me.ToolStripSplitButtonRecognition.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButtonRecognition.Name = "ToolStripSplitButtonRecognition"
        Me.ToolStripSplitButtonRecognition.Size = New System.Drawing.Size(128, 20)
        Me.ToolStripSplitButtonRecognition.Tag = "Recognition"
        Me.ToolStripSplitButtonRecognition.Text = "Speak recognizer"
        Me.ToolStripSplitButtonRecognition.ToolTipText = "Speech Recognition"
        '
        'TestToolStripMenuItemDictationDefault
        '
        Me.TestToolStripMenuItemDictationDefault.Checked = True
        Me.TestToolStripMenuItemDictationDefault.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TestToolStripMenuItemDictationDefault.Name = "TestToolStripMenuItemDictationDefault"
        Me.TestToolStripMenuItemDictationDefault.Size = New System.Drawing.Size(175, 22)
        Me.TestToolStripMenuItemDictationDefault.Text = "Default Dictation"
        '
        'ToolStripMenuItemEnglishDictionary
        '
        Me.ToolStripMenuItemEnglishDictionary.Name = "ToolStripMenuItemEnglishDictionary"
        Me.ToolStripMenuItemEnglishDictionary.Size = New System.Drawing.Size(175, 22)
        Me.ToolStripMenuItemEnglishDictionary.Text = "Selected Dictionary"
        Me.ToolStripMenuItemEnglishDictionary.ToolTipText = "Use build in selected dictionary "
        '
        'ToolStripSeparator50
        '
        Me.ToolStripSeparator50.Name = "ToolStripSeparator50"
        Me.ToolStripSeparator50.Size = New System.Drawing.Size(172, 6)
        '
        'AudioWaveToTextToolStripMenuItem
        '
        Me.AudioWaveToTextToolStripMenuItem.Name = "AudioWaveToTextToolStripMenuItem"
        Me.AudioWaveToTextToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.AudioWaveToTextToolStripMenuItem.Text = "Audio File to Text"
        '
        'ToolStripButton29
        '
        Me.ToolStripButton29.Enabled = False
        Me.ToolStripButton29.Image = CType(resources.GetObject("ToolStripButton29.Image"), System.Drawing.Image)
        Me.ToolStripButton29.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton29.Name = "ToolStripButton29"
        Me.ToolStripButton29.Size = New System.Drawing.Size(51, 20)
        Me.ToolStripButton29.Text = "Stop"
        Me.ToolStripButton29.ToolTipText = "Stop Speech Recognition"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip7wpfflowdoc
        '
        Me.ToolStrip7wpfflowdoc.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip7wpfflowdoc.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip7wpfflowdoc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel8})
        Me.ToolStrip7wpfflowdoc.Location = New System.Drawing.Point(0, 50)
        Me.ToolStrip7wpfflowdoc.Name = "ToolStrip7wpfflowdoc"
        Me.ToolStrip7wpfflowdoc.Size = New System.Drawing.Size(544, 25)
        Me.ToolStrip7wpfflowdoc.TabIndex = 6
        Me.ToolStrip7wpfflowdoc.Text = "ToolStrip7"
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Size = New System.Drawing.Size(10, 22)
        Me.ToolStripLabel8.Text = "."
        '
        'ToolStripWeb
        '
        Me.ToolStripWeb.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripWeb.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripWeb.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton16, Me.ToolStripDropDownButton17, Me.ToolStripSeparator58, Me.ToolStripButton7, Me.ToolStripSeparator32, Me.ToolStripButton12, Me.ToolStripButton16, Me.ToolStripSeparator33, Me.ToolStripButton13, Me.ToolStripButton22, Me.ToolStripSeparator34, Me.ToolStripDropDownButton9, Me.ToolStripSeparator35, Me.ToolStripButton23, Me.ToolStripSeparator36, Me.ToolStripButton24, Me.ToolStripSeparator49, Me.ToolStripButton6AutoSpeechHtml, Me.ToolStripButton6iepopup})
        Me.ToolStripWeb.Location = New System.Drawing.Point(0, 25)
        Me.ToolStripWeb.Name = "ToolStripWeb"
        Me.ToolStripWeb.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripWeb.Size = New System.Drawing.Size(544, 25)
        Me.ToolStripWeb.TabIndex = 2
        Me.ToolStripWeb.Text = "ToolStrip4"
        '
        'ToolStripDropDownButton16
        '
        Me.ToolStripDropDownButton16.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripMenuItem20, Me.ToolStripMenuItem21, Me.ToolStripMenuItem22, Me.ToolStripMenuItem23, Me.ToolStripMenuItem24})
        Me.ToolStripDropDownButton16.Image = CType(resources.GetObject("ToolStripDropDownButton16.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton16.Name = "ToolStripDropDownButton16"
        Me.ToolStripDropDownButton16.Size = New System.Drawing.Size(83, 22)
        Me.ToolStripDropDownButton16.Text = "Font Size"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItem18.Text = "1x"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItem19.Text = "2x"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItem20.Text = "3x"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItem21.Text = "4x"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItem22.Text = "5x"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItem23.Text = "6x"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripMenuItem24.Text = "7x"
        '
        'ToolStripDropDownButton17
        '
        Me.ToolStripDropDownButton17.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem25, Me.ToolStripMenuItem26, Me.ToolStripMenuItem27, Me.ToolStripMenuItem28, Me.ToolStripMenuItem29, Me.ToolStripMenuItem30})
        Me.ToolStripDropDownButton17.Image = CType(resources.GetObject("ToolStripDropDownButton17.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton17.Name = "ToolStripDropDownButton17"
        Me.ToolStripDropDownButton17.Size = New System.Drawing.Size(68, 22)
        Me.ToolStripDropDownButton17.Text = "Zoom"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(102, 22)
        Me.ToolStripMenuItem25.Text = "50%"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(102, 22)
        Me.ToolStripMenuItem26.Text = "80%"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(102, 22)
        Me.ToolStripMenuItem27.Text = "100%"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(102, 22)
        Me.ToolStripMenuItem28.Text = "120%"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(102, 22)
        Me.ToolStripMenuItem29.Text = "150%"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(102, 22)
        Me.ToolStripMenuItem30.Text = "200%"
        '
        'ToolStripSeparator58
        '
        Me.ToolStripSeparator58.Name = "ToolStripSeparator58"
        Me.ToolStripSeparator58.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(60, 22)
        Me.ToolStripButton7.Text = "Home"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripButton12.Text = "Stop"
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripButton16.Text = "Refresh"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripButton13.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripButton13.Text = "Back"
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(70, 22)
        Me.ToolStripButton22.Text = "Forward"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton9
        '
        Me.ToolStripDropDownButton9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PageSetupToolStripMenuItem, Me.PrintPreviewToolStripMenuItem1, Me.ToolStripSeparator9, Me.PrintToolStripMenuItem1})
        Me.ToolStripDropDownButton9.Image = CType(resources.GetObject("ToolStripDropDownButton9.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton9.Name = "ToolStripDropDownButton9"
        Me.ToolStripDropDownButton9.Size = New System.Drawing.Size(61, 20)
        Me.ToolStripDropDownButton9.Text = "Print"
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PageSetupToolStripMenuItem.Text = "Page Setup"
        '
        'PrintPreviewToolStripMenuItem1
        '
        Me.PrintPreviewToolStripMenuItem1.Name = "PrintPreviewToolStripMenuItem1"
        Me.PrintPreviewToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.PrintPreviewToolStripMenuItem1.Text = "Print Preview"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(140, 6)
        '
        'PrintToolStripMenuItem1
        '
        Me.PrintToolStripMenuItem1.Image = CType(resources.GetObject("PrintToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem1.Name = "PrintToolStripMenuItem1"
        Me.PrintToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.PrintToolStripMenuItem1.Text = "Print"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton23
        '
        Me.ToolStripButton23.Image = CType(resources.GetObject("ToolStripButton23.Image"), System.Drawing.Image)
        Me.ToolStripButton23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Size = New System.Drawing.Size(74, 20)
        Me.ToolStripButton23.Text = "Favorites"
        Me.ToolStripButton23.ToolTipText = "Add To Favorites"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.Image = CType(resources.GetObject("ToolStripButton24.Image"), System.Drawing.Image)
        Me.ToolStripButton24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Size = New System.Drawing.Size(80, 20)
        Me.ToolStripButton24.Text = "Properties"
        '
        'ToolStripSeparator49
        '
        Me.ToolStripSeparator49.Name = "ToolStripSeparator49"
        Me.ToolStripSeparator49.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton6AutoSpeechHtml
        '
        Me.ToolStripButton6AutoSpeechHtml.Checked = True
        Me.ToolStripButton6AutoSpeechHtml.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton6AutoSpeechHtml.Image = CType(resources.GetObject("ToolStripButton6AutoSpeechHtml.Image"), System.Drawing.Image)
        Me.ToolStripButton6AutoSpeechHtml.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6AutoSpeechHtml.Name = "ToolStripButton6AutoSpeechHtml"
        Me.ToolStripButton6AutoSpeechHtml.Size = New System.Drawing.Size(75, 20)
        Me.ToolStripButton6AutoSpeechHtml.Text = "Self Read"
        Me.ToolStripButton6AutoSpeechHtml.ToolTipText = "Auto Read Selected Text"
        '
        'ToolStripButton6iepopup
        '
        Me.ToolStripButton6iepopup.Checked = True
        Me.ToolStripButton6iepopup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton6iepopup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6iepopup.Image = CType(resources.GetObject("ToolStripButton6iepopup.Image"), System.Drawing.Image)
        Me.ToolStripButton6iepopup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6iepopup.Name = "ToolStripButton6iepopup"
        Me.ToolStripButton6iepopup.Size = New System.Drawing.Size(23, 20)
        Me.ToolStripButton6iepopup.Text = "Block Pop-up window"
        '
        'ToolStrip7WPF
        '
        Me.ToolStrip7WPF.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip7WPF.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip7WPF.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton12, Me.ToolStripSeparator45, Me.ToolStripDropDownButton18, Me.ToolStripButton6Goto, Me.ToolStripTextBox1_wpspageno, Me.ToolStripLabel9ofTotalPage, Me.ToolStripSeparator46, Me.ToolStripButton6FirstPage, Me.ToolStripButton6lastpage, Me.ToolStripSeparator47, Me.ToolStripButton6PreviousPage, Me.ToolStripButton6nextpage, Me.ToolStripSeparator48})
        Me.ToolStrip7WPF.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip7WPF.Name = "ToolStrip7WPF"
        Me.ToolStrip7WPF.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip7WPF.Size = New System.Drawing.Size(544, 25)
        Me.ToolStrip7WPF.TabIndex = 5
        Me.ToolStrip7WPF.Text = "ToolStrip7"
        '
        'ToolStripDropDownButton12
        '
        Me.ToolStripDropDownButton12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1XpsRotate, Me.ToolStripMenuItem1Merge, Me.ExportAsPictureToolStripMenuItem, Me.ToolStripSeparator44, Me.ChangeDocumentSizeToolStripMenuItem, Me.WatermarkToolStripMenuItem, Me.FontStyleToolStripMenuItem, Me.ToolStripSeparator52, Me.SaveCurrentXPSDocumentToolStripMenuItem})
        Me.ToolStripDropDownButton12.Image = CType(resources.GetObject("ToolStripDropDownButton12.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton12.Name = "ToolStripDropDownButton12"
        Me.ToolStripDropDownButton12.Size = New System.Drawing.Size(65, 22)
        Me.ToolStripDropDownButton12.Text = "Tools"
        '
        'ToolStripMenuItem1XpsRotate
        '
        Me.ToolStripMenuItem1XpsRotate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RotateXPSPagesToolStripMenuItem})
        Me.ToolStripMenuItem1XpsRotate.Name = "ToolStripMenuItem1XpsRotate"
        Me.ToolStripMenuItem1XpsRotate.Size = New System.Drawing.Size(223, 22)
        Me.ToolStripMenuItem1XpsRotate.Text = "Rotate XPS Document"
        Me.ToolStripMenuItem1XpsRotate.ToolTipText = "Split"
        '
        'RotateXPSPagesToolStripMenuItem
        '
        Me.RotateXPSPagesToolStripMenuItem.Name = "RotateXPSPagesToolStripMenuItem"
        Me.RotateXPSPagesToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.RotateXPSPagesToolStripMenuItem.Text = "Rotate XPS Pages"
        '
        'ToolStripMenuItem1Merge
        '
        Me.ToolStripMenuItem1Merge.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MergeAllXPSDocumentFromFolderToolStripMenuItem})
        Me.ToolStripMenuItem1Merge.Name = "ToolStripMenuItem1Merge"
        Me.ToolStripMenuItem1Merge.Size = New System.Drawing.Size(223, 22)
        Me.ToolStripMenuItem1Merge.Text = "Merge XPS Document"
        '
        'MergeAllXPSDocumentFromFolderToolStripMenuItem
        '
        Me.MergeAllXPSDocumentFromFolderToolStripMenuItem.Name = "MergeAllXPSDocumentFromFolderToolStripMenuItem"
        Me.MergeAllXPSDocumentFromFolderToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.MergeAllXPSDocumentFromFolderToolStripMenuItem.Text = "Merge All XPS Document from folder"
        '
        'ExportAsPictureToolStripMenuItem
        '
        Me.ExportAsPictureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportXPSPageToPNGImageToolStripMenuItem, Me.ExportAllPageToFolderToolStripMenuItem, Me.ToolStripSeparator43, Me.ExportXPSPageToSingleXPSDocumentToolStripMenuItem, Me.ExportAllXPSPageToFolderToolStripMenuItem})
        Me.ExportAsPictureToolStripMenuItem.Name = "ExportAsPictureToolStripMenuItem"
        Me.ExportAsPictureToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ExportAsPictureToolStripMenuItem.Text = "Export Current Page"
        '
        'ExportXPSPageToPNGImageToolStripMenuItem
        '
        Me.ExportXPSPageToPNGImageToolStripMenuItem.Name = "ExportXPSPageToPNGImageToolStripMenuItem"
        Me.ExportXPSPageToPNGImageToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.ExportXPSPageToPNGImageToolStripMenuItem.Text = "Export XPS page to PNG image"
        '
        'ExportAllPageToFolderToolStripMenuItem
        '
        Me.ExportAllPageToFolderToolStripMenuItem.Name = "ExportAllPageToFolderToolStripMenuItem"
        Me.ExportAllPageToFolderToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.ExportAllPageToFolderToolStripMenuItem.Text = "Export All page to Folder"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(285, 6)
        '
        'ExportXPSPageToSingleXPSDocumentToolStripMenuItem
        '
        Me.ExportXPSPageToSingleXPSDocumentToolStripMenuItem.Name = "ExportXPSPageToSingleXPSDocumentToolStripMenuItem"
        Me.ExportXPSPageToSingleXPSDocumentToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.ExportXPSPageToSingleXPSDocumentToolStripMenuItem.Text = "Export XPS page to single XPS document"
        '
        'ExportAllXPSPageToFolderToolStripMenuItem
        '
        Me.ExportAllXPSPageToFolderToolStripMenuItem.Name = "ExportAllXPSPageToFolderToolStripMenuItem"
        Me.ExportAllXPSPageToFolderToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.ExportAllXPSPageToFolderToolStripMenuItem.Text = "Export All XPS page to Folder"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(220, 6)
        '
        'ChangeDocumentSizeToolStripMenuItem
        '
        Me.ChangeDocumentSizeToolStripMenuItem.Name = "ChangeDocumentSizeToolStripMenuItem"
        Me.ChangeDocumentSizeToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ChangeDocumentSizeToolStripMenuItem.Text = "Change Document Size"
        '
        'WatermarkToolStripMenuItem
        '
        Me.WatermarkToolStripMenuItem.Name = "WatermarkToolStripMenuItem"
        Me.WatermarkToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.WatermarkToolStripMenuItem.Text = "Add Watermark"
        '
        'FontStyleToolStripMenuItem
        '
        Me.FontStyleToolStripMenuItem.Name = "FontStyleToolStripMenuItem"
        Me.FontStyleToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.FontStyleToolStripMenuItem.Text = "Font Style"
        '
        'ToolStripSeparator52
        '
        Me.ToolStripSeparator52.Name = "ToolStripSeparator52"
        Me.ToolStripSeparator52.Size = New System.Drawing.Size(220, 6)
        '
        'SaveCurrentXPSDocumentToolStripMenuItem
        '
        Me.SaveCurrentXPSDocumentToolStripMenuItem.Image = CType(resources.GetObject("SaveCurrentXPSDocumentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveCurrentXPSDocumentToolStripMenuItem.Name = "SaveCurrentXPSDocumentToolStripMenuItem"
        Me.SaveCurrentXPSDocumentToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.SaveCurrentXPSDocumentToolStripMenuItem.Text = "Save Current XPS Document"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton18
        '
        Me.ToolStripDropDownButton18.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem31, Me.ToolStripMenuItem32, Me.ToolStripSeparator60, Me.ResumeSelfBookmarkToolStripMenuItem})
        Me.ToolStripDropDownButton18.Image = CType(resources.GetObject("ToolStripDropDownButton18.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton18.Name = "ToolStripDropDownButton18"
        Me.ToolStripDropDownButton18.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripDropDownButton18.Text = "Bookmark"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItem31.Text = "Bookmark this page"
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(179, 22)
        Me.ToolStripMenuItem32.Text = "Go to Bookmark"
        Me.ToolStripMenuItem32.ToolTipText = "Resume Bookmark"
        '
        'ToolStripSeparator60
        '
        Me.ToolStripSeparator60.Name = "ToolStripSeparator60"
        Me.ToolStripSeparator60.Size = New System.Drawing.Size(176, 6)
        '
        'ResumeSelfBookmarkToolStripMenuItem
        '
        Me.ResumeSelfBookmarkToolStripMenuItem.Image = CType(resources.GetObject("ResumeSelfBookmarkToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ResumeSelfBookmarkToolStripMenuItem.Name = "ResumeSelfBookmarkToolStripMenuItem"
        Me.ResumeSelfBookmarkToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ResumeSelfBookmarkToolStripMenuItem.Text = "Resume Last Read"
        Me.ResumeSelfBookmarkToolStripMenuItem.ToolTipText = "Resume  Last Page - Self Bookmark"
        '
        'ToolStripButton6Goto
        '
        Me.ToolStripButton6Goto.Image = CType(resources.GetObject("ToolStripButton6Goto.Image"), System.Drawing.Image)
        Me.ToolStripButton6Goto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6Goto.Name = "ToolStripButton6Goto"
        Me.ToolStripButton6Goto.Size = New System.Drawing.Size(82, 22)
        Me.ToolStripButton6Goto.Text = "Goto Page"
        '
        'ToolStripTextBox1_wpspageno
        '
        Me.ToolStripTextBox1_wpspageno.Name = "ToolStripTextBox1_wpspageno"
        Me.ToolStripTextBox1_wpspageno.Size = New System.Drawing.Size(30, 25)
        Me.ToolStripTextBox1_wpspageno.Text = "0"
        Me.ToolStripTextBox1_wpspageno.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ToolStripLabel9ofTotalPage
        '
        Me.ToolStripLabel9ofTotalPage.Name = "ToolStripLabel9ofTotalPage"
        Me.ToolStripLabel9ofTotalPage.Size = New System.Drawing.Size(18, 22)
        Me.ToolStripLabel9ofTotalPage.Text = "of"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton6FirstPage
        '
        Me.ToolStripButton6FirstPage.Image = CType(resources.GetObject("ToolStripButton6FirstPage.Image"), System.Drawing.Image)
        Me.ToolStripButton6FirstPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6FirstPage.Name = "ToolStripButton6FirstPage"
        Me.ToolStripButton6FirstPage.Size = New System.Drawing.Size(78, 22)
        Me.ToolStripButton6FirstPage.Text = "First Page"
        '
        'ToolStripButton6lastpage
        '
        Me.ToolStripButton6lastpage.Image = CType(resources.GetObject("ToolStripButton6lastpage.Image"), System.Drawing.Image)
        Me.ToolStripButton6lastpage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6lastpage.Name = "ToolStripButton6lastpage"
        Me.ToolStripButton6lastpage.Size = New System.Drawing.Size(77, 22)
        Me.ToolStripButton6lastpage.Text = "Last Page"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton6PreviousPage
        '
        Me.ToolStripButton6PreviousPage.Image = CType(resources.GetObject("ToolStripButton6PreviousPage.Image"), System.Drawing.Image)
        Me.ToolStripButton6PreviousPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6PreviousPage.Name = "ToolStripButton6PreviousPage"
        Me.ToolStripButton6PreviousPage.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStripButton6PreviousPage.Size = New System.Drawing.Size(72, 20)
        Me.ToolStripButton6PreviousPage.Text = "Previous"
        Me.ToolStripButton6PreviousPage.ToolTipText = "Previous Page"
        '
        'ToolStripButton6nextpage
        '
        Me.ToolStripButton6nextpage.Image = CType(resources.GetObject("ToolStripButton6nextpage.Image"), System.Drawing.Image)
        Me.ToolStripButton6nextpage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6nextpage.Name = "ToolStripButton6nextpage"
        Me.ToolStripButton6nextpage.Size = New System.Drawing.Size(51, 20)
        Me.ToolStripButton6nextpage.Text = "Next"
        Me.ToolStripButton6nextpage.ToolTipText = "Next Page"
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        Me.ToolStripSeparator48.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton11, Me.ToolStripSeparator39, Me.ToolStripButton8, Me.ToolStripSeparator57, Me.ToolStripDropDownButton14})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStrip3.Size = New System.Drawing.Size(193, 25)
        Me.ToolStrip3.TabIndex = 4
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripDropDownButton11
        '
        Me.ToolStripDropDownButton11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartpageToolStripMenuItem33, Me.ToolStripSeparator3, Me.WebPageToolStripMenuItem, Me.RichTextDocumentToolStripMenuItem1, Me.XPSDocumentToolStripMenuItem, Me.DocXDocumentToolStripMenuItem, Me.EPubEBookDocumentToolStripMenuItem, Me.PdfToTextDocumentToolStripMenuItem})
        Me.ToolStripDropDownButton11.Image = CType(resources.GetObject("ToolStripDropDownButton11.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton11.Name = "ToolStripDropDownButton11"
        Me.ToolStripDropDownButton11.Size = New System.Drawing.Size(119, 22)
        Me.ToolStripDropDownButton11.Text = "New Document"
        '
        'StartpageToolStripMenuItem33
        '
        Me.StartpageToolStripMenuItem33.Name = "StartpageToolStripMenuItem33"
        Me.StartpageToolStripMenuItem33.Size = New System.Drawing.Size(196, 22)
        Me.StartpageToolStripMenuItem33.Text = "Start Page"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(193, 6)
        '
        'WebPageToolStripMenuItem
        '
        Me.WebPageToolStripMenuItem.Image = CType(resources.GetObject("WebPageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WebPageToolStripMenuItem.Name = "WebPageToolStripMenuItem"
        Me.WebPageToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.WebPageToolStripMenuItem.Text = "Web Page - Internet"
        '
        'RichTextDocumentToolStripMenuItem1
        '
        Me.RichTextDocumentToolStripMenuItem1.Image = CType(resources.GetObject("RichTextDocumentToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.RichTextDocumentToolStripMenuItem1.Name = "RichTextDocumentToolStripMenuItem1"
        Me.RichTextDocumentToolStripMenuItem1.Size = New System.Drawing.Size(196, 22)
        Me.RichTextDocumentToolStripMenuItem1.Text = "Rich Text Document"
        '
        'XPSDocumentToolStripMenuItem
        '
        Me.XPSDocumentToolStripMenuItem.Image = CType(resources.GetObject("XPSDocumentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.XPSDocumentToolStripMenuItem.Name = "XPSDocumentToolStripMenuItem"
        Me.XPSDocumentToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.XPSDocumentToolStripMenuItem.Text = "XPS Document"
        '
        'DocXDocumentToolStripMenuItem
        '
        Me.DocXDocumentToolStripMenuItem.Image = CType(resources.GetObject("DocXDocumentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DocXDocumentToolStripMenuItem.Name = "DocXDocumentToolStripMenuItem"
        Me.DocXDocumentToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.DocXDocumentToolStripMenuItem.Text = "docX Document"
        '
        'EPubEBookDocumentToolStripMenuItem
        '
        Me.EPubEBookDocumentToolStripMenuItem.Image = CType(resources.GetObject("EPubEBookDocumentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EPubEBookDocumentToolStripMenuItem.Name = "EPubEBookDocumentToolStripMenuItem"
        Me.EPubEBookDocumentToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.EPubEBookDocumentToolStripMenuItem.Text = "ePub eBook Document"
        '
        'PdfToTextDocumentToolStripMenuItem
        '
        Me.PdfToTextDocumentToolStripMenuItem.Image = CType(resources.GetObject("PdfToTextDocumentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PdfToTextDocumentToolStripMenuItem.Name = "PdfToTextDocumentToolStripMenuItem"
        Me.PdfToTextDocumentToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PdfToTextDocumentToolStripMenuItem.Text = "Pdf to Text Document"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.AutoSize = False
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        Me.ToolStripButton8.ToolTipText = "Close Selected Document"
        '
        'ToolStripSeparator57
        '
        Me.ToolStripSeparator57.Name = "ToolStripSeparator57"
        Me.ToolStripSeparator57.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton14
        '
        Me.ToolStripDropDownButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDropDownButton14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ToolStripDropDownButton14.Image = CType(resources.GetObject("ToolStripDropDownButton14.Image"), System.Drawing.Image)
        Me.ToolStripDropDownButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton14.Name = "ToolStripDropDownButton14"
        Me.ToolStripDropDownButton14.Size = New System.Drawing.Size(29, 22)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Checked = True
        Me.ToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItem1.Text = "Enable Reading Area"
        '
        'SplitContainer9
        '
        Me.SplitContainer9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer9.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer9.IsSplitterFixed = True
        Me.SplitContainer9.Location = New System.Drawing.Point(6, 203)
        Me.SplitContainer9.Name = "SplitContainer9"
        Me.SplitContainer9.Panel1Collapsed = True
        '
        'SplitContainer9.Panel2
        '
        Me.SplitContainer9.Panel2.Controls.Add(Me.GroupBox4ReadingArea)
        Me.SplitContainer9.Size = New System.Drawing.Size(747, 94)
        Me.SplitContainer9.SplitterDistance = 85
        Me.SplitContainer9.TabIndex = 2
        '
        'GroupBox4ReadingArea
        '
        Me.GroupBox4ReadingArea.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox4ReadingArea.Controls.Add(Me.RichTextBox1Sentence)
        Me.GroupBox4ReadingArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4ReadingArea.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4ReadingArea.Name = "GroupBox4ReadingArea"
        Me.GroupBox4ReadingArea.Size = New System.Drawing.Size(747, 94)
        Me.GroupBox4ReadingArea.TabIndex = 0
        Me.GroupBox4ReadingArea.TabStop = False
        Me.GroupBox4ReadingArea.Text = "waiting"
        '
        'RichTextBox1Sentence
        '
        Me.RichTextBox1Sentence.AutoWordSelection = True
        Me.RichTextBox1Sentence.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RichTextBox1Sentence.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1Sentence.ContextMenuStrip = Me.ContextMenuStripReadingArea
        Me.RichTextBox1Sentence.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1Sentence.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1Sentence.HideSelection = False
        Me.RichTextBox1Sentence.Location = New System.Drawing.Point(3, 16)
        Me.RichTextBox1Sentence.Name = "RichTextBox1Sentence"
        Me.RichTextBox1Sentence.ReadOnly = True
        Me.RichTextBox1Sentence.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox1Sentence.Size = New System.Drawing.Size(741, 75)
        Me.RichTextBox1Sentence.TabIndex = 2
        Me.RichTextBox1Sentence.Text = ""
        '
        'ContextMenuStripReadingArea
        '
        Me.ContextMenuStripReadingArea.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FontStyleToolStripMenuItem1})
        Me.ContextMenuStripReadingArea.Name = "ContextMenuStripReadingArea"
        Me.ContextMenuStripReadingArea.Size = New System.Drawing.Size(127, 26)
        '
        'FontStyleToolStripMenuItem1
        '
        Me.FontStyleToolStripMenuItem1.Image = CType(resources.GetObject("FontStyleToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.FontStyleToolStripMenuItem1.Name = "FontStyleToolStripMenuItem1"
        Me.FontStyleToolStripMenuItem1.Size = New System.Drawing.Size(126, 22)
        Me.FontStyleToolStripMenuItem1.Text = "Font Style"
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter4.Enabled = False
        Me.Splitter4.Location = New System.Drawing.Point(1149, 111)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(5, 619)
        Me.Splitter4.TabIndex = 7
        Me.Splitter4.TabStop = False
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.Color.GhostWhite
        Me.Splitter3.Location = New System.Drawing.Point(379, 111)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(5, 619)
        Me.Splitter3.TabIndex = 6
        Me.Splitter3.TabStop = False
        '
        'Panel3Right
        '
        Me.Panel3Right.BackgroundImage = CType(resources.GetObject("Panel3Right.BackgroundImage"), System.Drawing.Image)
        Me.Panel3Right.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3Right.Location = New System.Drawing.Point(1154, 111)
        Me.Panel3Right.Name = "Panel3Right"
        Me.Panel3Right.Size = New System.Drawing.Size(15, 619)
        Me.Panel3Right.TabIndex = 5
        '
        'Panel2Left
        '
        Me.Panel2Left.BackColor = System.Drawing.Color.White
        Me.Panel2Left.BackgroundImage = CType(resources.GetObject("Panel2Left.BackgroundImage"), System.Drawing.Image)
        Me.Panel2Left.Controls.Add(Me.SplitContainer1)
        Me.Panel2Left.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2Left.Location = New System.Drawing.Point(0, 111)
        Me.Panel2Left.Name = "Panel2Left"
        Me.Panel2Left.Size = New System.Drawing.Size(379, 619)
        Me.Panel2Left.TabIndex = 4
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Panel1MinSize = 18
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.BackgroundImage = CType(resources.GetObject("SplitContainer1.Panel2.BackgroundImage"), System.Drawing.Image)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl2)
        Me.SplitContainer1.Size = New System.Drawing.Size(379, 619)
        Me.SplitContainer1.SplitterDistance = 25
        Me.SplitContainer1.TabIndex = 0
        '
        'TabControl2
        '
        Me.TabControl2.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.ImageList = Me.ImageList1
        Me.TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.TabControl2.Multiline = True
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(373, 577)
        Me.TabControl2.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.FlowLayoutPanel2Quickword)
        Me.TabPage2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.ImageKey = "magnifier_zoom_in.png"
        Me.TabPage2.Location = New System.Drawing.Point(23, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(346, 569)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Quick Word"
        Me.ToolTip1.SetToolTip(Me.TabPage2, "Learn a word")
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel2Quickword
        '
        Me.FlowLayoutPanel2Quickword.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel2Quickword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel2Quickword.Controls.Add(Me.TableLayoutPanel3Dictionary)
        Me.FlowLayoutPanel2Quickword.Location = New System.Drawing.Point(3, 6)
        Me.FlowLayoutPanel2Quickword.Name = "FlowLayoutPanel2Quickword"
        Me.FlowLayoutPanel2Quickword.Size = New System.Drawing.Size(340, 544)
        Me.FlowLayoutPanel2Quickword.TabIndex = 1
        '
        'TableLayoutPanel3Dictionary
        '
        Me.TableLayoutPanel3Dictionary.AutoSize = True
        Me.TableLayoutPanel3Dictionary.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel3Dictionary.ColumnCount = 1
        Me.TableLayoutPanel3Dictionary.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3Dictionary.Controls.Add(Me.TTSresultGroupBox4, 0, 4)
        Me.TableLayoutPanel3Dictionary.Controls.Add(Me.GroupBox4, 0, 1)
        Me.TableLayoutPanel3Dictionary.Controls.Add(Me.TabControl4, 0, 3)
        Me.TableLayoutPanel3Dictionary.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel3Dictionary.Name = "TableLayoutPanel3Dictionary"
        Me.TableLayoutPanel3Dictionary.Padding = New System.Windows.Forms.Padding(3)
        Me.TableLayoutPanel3Dictionary.RowCount = 5
        Me.TableLayoutPanel3Dictionary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel3Dictionary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3Dictionary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.TableLayoutPanel3Dictionary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel3Dictionary.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3Dictionary.Size = New System.Drawing.Size(354, 376)
        Me.TableLayoutPanel3Dictionary.TabIndex = 0
        '
        'TTSresultGroupBox4
        '
        Me.TTSresultGroupBox4.Controls.Add(Me.SplitContainer7Result)
        Me.TTSresultGroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TTSresultGroupBox4.Location = New System.Drawing.Point(6, 276)
        Me.TTSresultGroupBox4.Name = "TTSresultGroupBox4"
        Me.TTSresultGroupBox4.Size = New System.Drawing.Size(342, 94)
        Me.TTSresultGroupBox4.TabIndex = 3
        Me.TTSresultGroupBox4.TabStop = False
        Me.TTSresultGroupBox4.Text = "result"
        '
        'SplitContainer7Result
        '
        Me.SplitContainer7Result.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer7Result.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer7Result.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer7Result.Name = "SplitContainer7Result"
        '
        'SplitContainer7Result.Panel1
        '
        Me.SplitContainer7Result.Panel1.Controls.Add(Me.ToolStrip7Result)
        '
        'SplitContainer7Result.Panel2
        '
        Me.SplitContainer7Result.Panel2.Controls.Add(Me.ToolStripTextBox1Result)
        Me.SplitContainer7Result.Size = New System.Drawing.Size(336, 75)
        Me.SplitContainer7Result.SplitterDistance = 55
        Me.SplitContainer7Result.TabIndex = 2
        '
        'ToolStrip7Result
        '
        Me.ToolStrip7Result.BackColor = System.Drawing.Color.White
        Me.ToolStrip7Result.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip7Result.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip7Result.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton1})
        Me.ToolStrip7Result.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip7Result.Name = "ToolStrip7Result"
        Me.ToolStrip7Result.Size = New System.Drawing.Size(55, 75)
        Me.ToolStrip7Result.TabIndex = 1
        Me.ToolStrip7Result.Text = "ToolStrip7"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTS2ToolStripComboBox2})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(32, 72)
        Me.ToolStripSplitButton1.Text = "Read"
        Me.ToolStripSplitButton1.ToolTipText = "Read and select TTS engine"
        '
        'TTS2ToolStripComboBox2
        '
        Me.TTS2ToolStripComboBox2.AutoSize = False
        Me.TTS2ToolStripComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TTS2ToolStripComboBox2.Name = "TTS2ToolStripComboBox2"
        Me.TTS2ToolStripComboBox2.Size = New System.Drawing.Size(200, 23)
        '
        'ToolStripTextBox1Result
        '
        Me.ToolStripTextBox1Result.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ToolStripTextBox1Result.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripTextBox1Result.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripTextBox1Result.HideSelection = False
        Me.ToolStripTextBox1Result.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTextBox1Result.Multiline = True
    End Sub

End Class
