' Holds the controls and state of a Windows Forms main window, declared as a designer-generated
' partial class. The Friend WithEvents fields are the window's controls: toolbars, panels,
' splitters, tab controls, a rich text box and two timers. The private fields keep state between
' event handlers for reading and speech, dictionaries and autocomplete, tab pages, epub pages and
' speech recognition. Two USER32 declarations give native window lookup and activation, and the
' enum names the kinds of page a tab can hold.
Imports System.IO
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Printing
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports TxtReaderXpress.My
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any code in the same assembly reach these controls, and lets handlers
    ''' declared with a Handles clause bind to their events; assigning a new control to one of these
    ''' fields moves those handlers off the old control and onto the new one, and each field is
    ''' Nothing until assigned.
    ''' </summary>
    Friend WithEvents Panel1bg As System.Windows.Forms.Panel
    ''' <summary>
    ''' A docked Splitter resizes the control docked just before it in z-order on the same edge, so
    ''' changing the docking order of these splitters and panels changes which panel each one drags.
    ''' </summary>
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents Panel3Right As System.Windows.Forms.Panel
    Friend WithEvents Panel2Left As System.Windows.Forms.Panel
    Friend WithEvents Panel1Center As System.Windows.Forms.Panel
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PlayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PauseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PlayToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadFromPointerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PauseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Controls point into an ImageList by index or key, so reordering its images by index changes
    ''' which picture each of those controls shows.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripRichTxt As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton5 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents BoldToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnderlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalicToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FontStyleFormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripWeb As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton8 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1Top As System.Windows.Forms.Panel
    Friend WithEvents Panel1TopClient As System.Windows.Forms.Panel
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox1sPath As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ResumeToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton4 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RichTextBox1Sentence As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResumeSelfBookmarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator60 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabelDemotimer As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripDropDownButton19 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AddBookmarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResumeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartpageToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2DictionaryLite As System.Windows.Forms.ToolStripButton
    Friend WithEvents FlowLayoutPanel2Quickword As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents FlowLayoutPanel2FileManager As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitContainer3FM As System.Windows.Forms.SplitContainer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FlowLayoutPanel2eBookresource As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1AutocompleteDictionary As System.Windows.Forms.ComboBox
    Friend WithEvents PdfToTextDocumentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread only after Start is called or Enabled is
    ''' set, so its handlers may touch controls directly but stall the window while they run.
    ''' </summary>
    Friend WithEvents Timer_auth As System.Windows.Forms.Timer
    Friend WithEvents Timer_demo As System.Windows.Forms.Timer

    ''' <summary>
    ''' These two are Private and not WithEvents, so Handles clauses cannot bind to them and any
    ''' event wiring needs AddHandler.
    ''' </summary>
    Private btnTabPage1 As System.Windows.Forms.Button
    Private btnToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Until assigned, Boolean fields here start False, Integer fields start 0 and String and
    ''' object fields start Nothing.
    ''' </summary>
    Private OutPutWaveFile As Boolean
    Private sTextLength As Integer
    Private EnableWordPosition As Boolean
    Private spCharacterPosition As Integer
    ''' <summary>
    ''' An ArrayList stores Object, so every item read from these lists must be cast back to its
    ''' real type, and a wrong cast fails only at run time.
    ''' </summary>
    Private RecentFileDocumentArray As System.Collections.ArrayList
    Private BookmarkPath As String
    Private LogPath As String
    Private IEFavPath As String
    Private eDictionaries As String
    Private MyDocumentPath As String
    Private MyDocumentPathEbook As String
    ''' <summary>
    ''' Protected lets a form derived from this one read and set these three flags, unlike the
    ''' Private fields around them.
    ''' </summary>
    Protected islicensed2 As Boolean
    Protected isDemo2 As Boolean
    Protected isDemoExits502 As Boolean
    Private englishDictionary As System.Collections.ArrayList
    Private DicDataSet As System.Data.DataSet
    Private DemoUsesCount As Integer
    Private arrayTabpage As System.Collections.ArrayList
    ''' <summary>
    ''' Despite its name this holds a DateTime, not a count; until assigned it is DateTime.MinValue,
    ''' so subtracting it from Now gives a very large span rather than zero.
    ''' </summary>
    Private demo_duration_running_seconds As System.DateTime
    Private dsEbook As System.Data.DataSet
    Private EncodingArray As System.Collections.ArrayList
    Private DicDatabase As System.Collections.ArrayList
    ''' <summary>
    ''' An AutoCompleteStringCollection only feeds suggestions once it is set as a control's
    ''' AutoCompleteCustomSource with AutoCompleteSource set to CustomSource.
    ''' </summary>
    Private autodata1 As System.Windows.Forms.AutoCompleteStringCollection
    Private DictionaryDatabase As System.Collections.ArrayList
    Private DictionaryEnglishDatabase As System.Collections.ArrayList
    Private AlreadyCacheEnglish As Boolean
    Private spDotNetTTs As System.Collections.ArrayList
    Private spDotNetState As Integer
    Private ifisdemocounter As Integer
    Private OriginalText As String
    Private MasterTxt As String
    Private KeyEnterStartPoint As Integer
    Private KeySpaceStartPoint As Integer
    Private RichTextReplaceStart As Integer
    Private RichTextReplaceEnd As Integer
    Private RichTextDetectedWord As String
    Private RichTextDetectedWordArray As System.Collections.ArrayList
    Private RichTextparagraph As String
    Private previousWord As String
    Private ListboxWordPredictionArrayList As System.Collections.ArrayList
    Private ListboxWordGuessArrayList As System.Collections.ArrayList
    Private selectTheTextFromBookmark As Integer
    Private tabpageID As Integer
    Private Readtext As String
    ''' <summary>
    ''' Code running on a Thread other than the UI thread must not touch controls directly; it has
    ''' to go through Invoke or BeginInvoke on the form or a control.
    ''' </summary>
    Private bgSpeech As System.Threading.Thread
    Private StartedTextSelectedPosition As Integer
    Private copyHintUnderstood As Boolean
    Private TempWaveFile As String
    Private findnexttext As Integer
    Private stringToPrint As String
    Private GoogleDictionaryLang As System.Collections.ArrayList
    Private GoogleLangID As System.Collections.ArrayList
    Private alreadygetresult As Boolean
    Private TypingSpeedCounter As Integer
    ''' <summary>
    ''' A dictation grammar takes part in recognition only after it is passed to LoadGrammar on the
    ''' recognition engine.
    ''' </summary>
    Private dictationGrammar As System.Speech.Recognition.DictationGrammar
    Private ComputeLocalizationDefaultEnglish As System.Data.DataSet
    Private ds_localization As System.Data.DataSet
    ''' <summary>
    ''' An in-process SAPI recognizer does not use the shared system microphone, so it hears nothing
    ''' until its AudioInputStream is set, for example to an SpFileStream opened on a wave file.
    ''' </summary>
    Private SpeechRecognizer As SpeechLib.SpInprocRecognizer
    ''' <summary>
    ''' A SAPI grammar yields no recognitions until its rules or dictation are activated, for
    ''' example through DictationSetState.
    ''' </summary>
    Private grammar As SpeechLib.ISpeechRecoGrammar
    ''' <summary>
    ''' An SpFileStream keeps its file open until Close is called, so the file stays locked and a
    ''' written wave file may be incomplete before then.
    ''' </summary>
    Private fileStream As SpeechLib.SpFileStream
    Private waveTranscribeAudioFile As String
    ''' <summary>
    ''' This list is created with New, so unlike the other ArrayList fields it is never Nothing
    ''' after construction; totalepubpage is a separate counter and is not derived from the list's
    ''' Count.
    ''' </summary>
    Public epubpagearray As New System.Collections.ArrayList
    Public totalepubpage As Integer
    Private flquickwordisvisible As Boolean
    Private flfoldermanagerisvisible As Boolean
    Private flresourceisvisible As Boolean
    ''' <summary>
    ''' In Visual Basic, comparing a String with = treats Nothing as equal to the empty string, so
    ''' an unassigned loaddic equals "" there, while calling a method on it throws.
    ''' </summary>
    Private loaddic As String
    Private autocompleteDictionaryEnglishDefaultDatabase As System.Collections.ArrayList
    Private autocompleteDictionaryDatabase As System.Collections.ArrayList

    ''' <summary>
    ''' Declare Auto binds to the Unicode or ANSI export to suit the platform; passing Nothing for
    ''' either argument matches any class or title, and IntPtr.Zero comes back when no window
    ''' matches.
    ''' </summary>
    Public Declare Auto Function FindWindow Lib "USER32.DLL" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    ''' <summary>
    ''' SetForegroundWindow returns False when Windows refuses to move the window to the foreground,
    ''' so a caller cannot assume the window was activated.
    ''' </summary>
    Public Declare Auto Function SetForegroundWindow Lib "USER32.DLL" (ByVal hWnd As IntPtr) As Boolean

#Region "Def sapi event handling"
#End Region

    ''' <summary>
    ''' The members number from 0 in declaration order, so startpage is 0, richtext 1 and epubpage
    ''' 7; inserting a member in the middle renumbers every one after it and changes what any stored
    ''' integer value means.
    ''' </summary>
    Public Enum TabPageCtrlRichWebPaf
        startpage
        richtext
        webpage
        nullpage
        pdfpage
        wpfpage
        wpfflowdocxpage
        epubpage
    End Enum

End Class
