Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'ToolStripSplitButton1SpeechRate
        '
        Me.ToolStripSplitButton1SpeechRate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1SpeechRate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TypeAndSpeakToolStripMenuItem, Me.SpeechVolumeToolStripMenuItem})
        Me.ToolStripSplitButton1SpeechRate.Image = CType(resources.GetObject("ToolStripSplitButton1SpeechRate.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1SpeechRate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1SpeechRate.Name = "ToolStripSplitButton1SpeechRate"
        Me.ToolStripSplitButton1SpeechRate.Size = New System.Drawing.Size(32, 22)
        Me.ToolStripSplitButton1SpeechRate.ToolTipText = "Text To Speech Statue"
        Me.ToolStripSplitButton1SpeechRate.Visible = False
        '
        'TypeAndSpeakToolStripMenuItem
        '
        Me.TypeAndSpeakToolStripMenuItem.Image = CType(resources.GetObject("TypeAndSpeakToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TypeAndSpeakToolStripMenuItem.Name = "TypeAndSpeakToolStripMenuItem"
        Me.TypeAndSpeakToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.TypeAndSpeakToolStripMenuItem.Text = "Typing and Speak"
        Me.TypeAndSpeakToolStripMenuItem.ToolTipText = "Typing and Speak"
        '
        'SpeechVolumeToolStripMenuItem
        '
        Me.SpeechVolumeToolStripMenuItem.Image = CType(resources.GetObject("SpeechVolumeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpeechVolumeToolStripMenuItem.Name = "SpeechVolumeToolStripMenuItem"
        Me.SpeechVolumeToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SpeechVolumeToolStripMenuItem.Text = "SpeechVolume"
        Me.SpeechVolumeToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.SpeechVolumeToolStripMenuItem.ToolTipText = "Speech Volume"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator29.Visible = False
        '
        'ToolStripLabel7isLicensed
        '
        Me.ToolStripLabel7isLicensed.Image = CType(resources.GetObject("ToolStripLabel7isLicensed.Image"), System.Drawing.Image)
        Me.ToolStripLabel7isLicensed.Name = "ToolStripLabel7isLicensed"
        Me.ToolStripLabel7isLicensed.Size = New System.Drawing.Size(113, 22)
        Me.ToolStripLabel7isLicensed.Text = "Buy License Now"
        Me.ToolStripLabel7isLicensed.Visible = False
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel7LanConnetion
        '
        Me.ToolStripLabel7LanConnetion.Image = CType(resources.GetObject("ToolStripLabel7LanConnetion.Image"), System.Drawing.Image)
        Me.ToolStripLabel7LanConnetion.Name = "ToolStripLabel7LanConnetion"
        Me.ToolStripLabel7LanConnetion.Size = New System.Drawing.Size(16, 22)
        Me.ToolStripLabel7LanConnetion.Visible = False
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel7StatueText
        '
        Me.ToolStripLabel7StatueText.Name = "ToolStripLabel7StatueText"
        Me.ToolStripLabel7StatueText.Size = New System.Drawing.Size(39, 22)
        Me.ToolStripLabel7StatueText.Text = "Ready"
        '
        'ToolStrip7Bottom2
        '
        Me.ToolStrip7Bottom2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip7Bottom2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip7Bottom2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox2localization, Me.ToolStripButton2DictionaryLite, Me.ToolStripButton2, Me.ToolStripButton6, Me.ToolStripButton9})
        Me.ToolStrip7Bottom2.Location = New System.Drawing.Point(0, 4)
        Me.ToolStrip7Bottom2.Name = "ToolStrip7Bottom2"
        Me.ToolStrip7Bottom2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip7Bottom2.Size = New System.Drawing.Size(375, 25)
        Me.ToolStrip7Bottom2.TabIndex = 0
        Me.ToolStrip7Bottom2.Text = "ToolStrip7"
        '
        'ToolStripComboBox2localization
        '
        Me.ToolStripComboBox2localization.AutoSize = False
        Me.ToolStripComboBox2localization.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox2localization.Name = "ToolStripComboBox2localization"
        Me.ToolStripComboBox2localization.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripComboBox2localization.Size = New System.Drawing.Size(23, 23)
        Me.ToolStripComboBox2localization.Visible = False
        '
        'ToolStripButton2DictionaryLite
        '
        Me.ToolStripButton2DictionaryLite.Image = CType(resources.GetObject("ToolStripButton2DictionaryLite.Image"), System.Drawing.Image)
        Me.ToolStripButton2DictionaryLite.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripButton2DictionaryLite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2DictionaryLite.Name = "ToolStripButton2DictionaryLite"
        Me.ToolStripButton2DictionaryLite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripButton2DictionaryLite.Size = New System.Drawing.Size(81, 22)
        Me.ToolStripButton2DictionaryLite.Text = "Dictionary"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(87, 22)
        Me.ToolStripButton2.Text = "QuickWord"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolStripButton2.ToolTipText = "Quick Word Dictionary"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(110, 22)
        Me.ToolStripButton6.Text = "Folder Manager"
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(75, 22)
        Me.ToolStripButton9.Text = "Resource"
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'Timer_auth
        '
        Me.Timer_auth.Enabled = True
        Me.Timer_auth.Interval = 2000
        '
        'Timer_demo
        '
        Me.Timer_demo.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1169, 762)
        Me.Controls.Add(Me.Panel1bg)
        Me.Controls.Add(Me.Panel1bg2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(950, 650)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TxtReaderXpress"
        Me.Panel1bg.ResumeLayout(False)
        Me.Panel1bg.PerformLayout()
        Me.Panel1Center.ResumeLayout(False)
        Me.Panel1Center.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.SplitContainer8.Panel1.ResumeLayout(False)
        Me.SplitContainer8.Panel1.PerformLayout()
        Me.SplitContainer8.Panel2.ResumeLayout(False)
        Me.SplitContainer8.Panel2.PerformLayout()
        CType(Me.SplitContainer8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer8.ResumeLayout(False)
        Me.ToolStripRichTxt.ResumeLayout(False)
        Me.ToolStripRichTxt.PerformLayout()
        Me.ToolStrip7wpfflowdoc.ResumeLayout(False)
        Me.ToolStrip7wpfflowdoc.PerformLayout()
        Me.ToolStripWeb.ResumeLayout(False)
        Me.ToolStripWeb.PerformLayout()
        Me.ToolStrip7WPF.ResumeLayout(False)
        Me.ToolStrip7WPF.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.SplitContainer9.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer9.ResumeLayout(False)
        Me.GroupBox4ReadingArea.ResumeLayout(False)
        Me.ContextMenuStripReadingArea.ResumeLayout(False)
        Me.Panel2Left.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.FlowLayoutPanel2Quickword.ResumeLayout(False)
        Me.FlowLayoutPanel2Quickword.PerformLayout()
        Me.TableLayoutPanel3Dictionary.ResumeLayout(False)
        Me.TTSresultGroupBox4.ResumeLayout(False)
        Me.SplitContainer7Result.Panel1.ResumeLayout(False)
        Me.SplitContainer7Result.Panel1.PerformLayout()
        Me.SplitContainer7Result.Panel2.ResumeLayout(False)
        Me.SplitContainer7Result.Panel2.PerformLayout()
        CType(Me.SplitContainer7Result, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer7Result.ResumeLayout(False)
        Me.ToolStrip7Result.ResumeLayout(False)
        Me.ToolStrip7Result.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ToolStrip7InputText.ResumeLayout(False)
        Me.ToolStrip7InputText.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.GroupBox2Dic.ResumeLayout(False)
        Me.ToolStrip7.ResumeLayout(False)
        Me.ToolStrip7.PerformLayout()
        Me.GroupBox5Wordllist.ResumeLayout(False)
        Me.ContextMenuStrip1Dictionary.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.FlowLayoutPanel2FileManager.ResumeLayout(False)
        Me.SplitContainer3FM.Panel1.ResumeLayout(False)
        Me.SplitContainer3FM.Panel1.PerformLayout()
        Me.SplitContainer3FM.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3FM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3FM.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.FlowLayoutPanel2eBookresource.ResumeLayout(False)
        Me.SplitContainer7eBook.Panel1.ResumeLayout(False)
        CType(Me.SplitContainer7eBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer7eBook.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ToolStrip7ebook.ResumeLayout(False)
        Me.ToolStrip7ebook.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1Top.ResumeLayout(False)
        Me.Panel1TopClient.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ContextMenuStrip1TabPageCtrl.ResumeLayout(False)
        Me.ContextMenuStrip1RTFtxt.ResumeLayout(False)
        Me.Panel1bg2.ResumeLayout(False)
        Me.SplitContainer4bottom.Panel1.ResumeLayout(False)
        Me.SplitContainer4bottom.Panel1.PerformLayout()
        Me.SplitContainer4bottom.Panel2.ResumeLayout(False)
        Me.SplitContainer4bottom.Panel2.PerformLayout()
        CType(Me.SplitContainer4bottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4bottom.ResumeLayout(False)
        Me.ToolStrip7Bottom.ResumeLayout(False)
        Me.ToolStrip7Bottom.PerformLayout()
        Me.ToolStrip7Bottom2.ResumeLayout(False)
        Me.ToolStrip7Bottom2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
