Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextFiletxtEncodingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EncodingListToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox

    Friend WithEvents OpenDocToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveTextToAudioToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1RTFtxt As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem9Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9Cut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9Paste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9Picture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9Undo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9Redo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9Bullet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9FontStyle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1TabPageCtrl As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem9CloseTabPage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1TypingSpeed As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem9Color As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9Date As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1Dictionary As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10CacheDictionary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSpWhileTypeComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel6 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStrip7Result As System.Windows.Forms.ToolStrip
    Friend WithEvents ReadSelectedTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopySelectedTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripComboBox2GoogleDictionaryLang As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuTTSXP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenutTTS7Vista As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuTTS64bit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton29 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NETFrameworkSpeechRecognitionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButtonRecognition As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TestToolStripMenuItemDictationDefault As System.Windows.Forms.ToolStripMenuItem

End Class
