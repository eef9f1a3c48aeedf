' Fills the translation language combo boxes, turns a selected combo index into a language code,
' and sends the chosen word to the Google Translate web page, then cuts the result out of the
' loaded page text. Names and codes are read from a text file in the startup folder and kept in
' GoogleLangID in the same order as the combo items, so an item's index in either combo is also
' its index into GoogleLangID. GoogleTranslateSelectedText picks the input and chooses between a
' dictionary lookup and plain translation. TranslateText only starts navigation; web_Navigating
' and web_DocumentCompleted share the alreadygetresult flag so each load appends its result once.
' The remaining handlers run editing commands on the selected tab's rich text box, drag text
' between rich text boxes, and open the files written by the speech dialogs.
Imports System.IO
Imports System.Threading
Imports System.Net
Imports System.Web

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Google translate code start

    Public Sub listAllGoogleTransCode()
        Try
            ' Starts a fresh code list. The combo items are added in step with it below, which
            ' keeps item i of each combo paired with GoogleLangID(i).
            GoogleLangID = New ArrayList
            Dim FilePath As String = Application.StartupPath & "\google lang.txt"
            ' Encoding.Default reads the file in the system's ANSI code page.
            Dim fs As New System.IO.StreamReader(FilePath, System.Text.Encoding.Default)
            ' Peek returns -1 at the end of the stream, which ends the loop.
            Do Until fs.Peek() < 0
                Dim LineContents As String = fs.ReadLine()

                ' Each line is split on single quotes: part 0 is the display name and part 1 the
                ' code. A line such as English'en gives the name "English" and the code "en". Text
                ' after a second quote is ignored, and a line with no quote is skipped entirely,
                ' so names and codes stay aligned.
                Dim lineParts() As String = LineContents.Split(New Char() {"'"c})
                If lineParts.Length > 1 Then
                    GoogleLangID.Add(lineParts(1).Trim)
                    ToolStripComboBox2GoogleTransFrom.Items.Add(lineParts(0).Trim)
                    ToolStripComboBox2GoogleTransTo.Items.Add(lineParts(0).Trim)
                End If
            Loop
            fs.Close()
        Catch ex As Exception

        End Try

        ' Runs in its own Try, so it still runs when reading the file failed.
        Try
            If ToolStripComboBox2GoogleTransTo.Items.Count > 0 Then
                ' FindString returns the index of the first item that starts with "English",
                ' case-insensitively, or -1, which leaves the combo with no selection.
                ToolStripComboBox2GoogleTransTo.SelectedIndex = Me.ToolStripComboBox2GoogleTransTo.FindString("English")
                Me.ToolStripComboBox2GoogleTransFrom.SelectedIndex = Me.ToolStripComboBox2GoogleTransFrom.FindString("English")
            End If
        Catch ex As Exception

        End Try

    End Sub
    Public Sub listAllGoogleTransCode2()
        Try

            ' A fixed list of six names, in the same order as the codes in GoogleGetCodeID2, so
            ' index 0 to 5 maps to en, fr, de, es, it and pt.
            Dim ll As New ArrayList
            ll.Add("English")
            ll.Add("French")
            ll.Add("German")
            ll.Add("Spanish")
            ll.Add("Italian")
            ll.Add("Portugese")

            For Each li In ll
                Me.ToolStripComboBox2GoogleTransFrom.Items.Add(li)
                Me.ToolStripComboBox2GoogleTransTo.Items.Add(li)
            Next

            ' Both combos start on their first entry, English.
            If Me.ToolStripComboBox2GoogleTransFrom.Items.Count > 0 Then
                Me.ToolStripComboBox2GoogleTransFrom.SelectedIndex = 0
            End If


            If Me.ToolStripComboBox2GoogleTransTo.Items.Count > 0 Then
                Me.ToolStripComboBox2GoogleTransTo.SelectedIndex = 0
            End If


        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try

            ' With no selected word, SelectedIndex is -1, the indexer throws, and the empty Catch
            ' drops the click.
            Dim InputText As String = ListBox1EnglishWord.Items(ListBox1EnglishWord.SelectedIndex).ToString
            ' The combo index is passed as a string and turned back into an integer index inside
            ' GoogleGetCodeID.
            Dim GetCodeFrom As String = GoogleGetCodeID(ToolStripComboBox2GoogleTransFrom.SelectedIndex)
            Dim GetCodeTo As String = GoogleGetCodeID(ToolStripComboBox2GoogleTransTo.SelectedIndex)

            TranslateText(InputText, GetCodeFrom, GetCodeTo)

        Catch ex2 As Exception

        End Try

    End Sub

    'get 2  digit code name from string
    Public Function GoogleGetCodeID(ByVal langId As String) As String
        ' Stays empty when the index is out of range or the list was never filled. For example,
        ' index 2 returns GoogleLangID(2).
        Dim GetLangCode As String = ""
        Try
            GetLangCode = GoogleLangID.Item(CInt(langId))


        Catch ex As Exception

        End Try
        Return GetLangCode
    End Function
    Public Function GoogleGetCodeID2(ByVal langId As String) As String
        Dim GetLangCode As String = ""
        Try

            ' The string is compared with the integer cases, so "3" gives "es". Any other value
            ' leaves the code empty, and each Exit Try jumps straight to the Return.
            Select Case langId

                Case 0
                    GetLangCode = "en"

                    Exit Try
                Case 1
                    GetLangCode = "fr"

                    Exit Try
                Case 2
                    GetLangCode = "de"

                    Exit Try
                Case 3
                    GetLangCode = "es"

                    Exit Try
                Case 4
                    GetLangCode = "it"

                    Exit Try
                Case 5
                    GetLangCode = "pt"

                    Exit Try


            End Select

        Catch ex As Exception

        End Try
        Return GetLangCode
    End Function

    Public Sub TranslateText2(ByVal input As String, ByVal languagePair1 As String, ByVal languagePairTarget As String)
        Try
            ' The input is URL-encoded so spaces and symbols survive in the query; sl is the
            ' source code and tl the target code.
            Dim translateUrl As String = System.String.Format("http://translate.google.com.my/translate_t?hl=en&ie=UTF-8&text={0}&sl={1}&tl={2}#", System.Web.HttpUtility.UrlEncode(input), languagePair1, languagePairTarget)
            Dim wClient As New System.Net.WebClient()
            wClient.Encoding = System.Text.Encoding.UTF8

            Dim Html As String = wClient.DownloadString(translateUrl)
            ' The result is the text from the first ">" after the result_box marker up to the next
            ' closing div. Substring starts at that ">", so the ">" stays in the text. A missing
            ' marker makes IndexOf return -1, and the next call then throws; any such error shows
            ' the exception message with the connection hint.
            Dim startIndex As Integer = Html.IndexOf("<div id=result_box", 0)

            Dim StartString As Integer = Html.IndexOf(">", startIndex)

            Dim endIndex As Integer = Html.IndexOf("</div>", startIndex)
            Html = Html.Substring(StartString, endIndex - StartString)
            ' HtmlDecode turns entities back into characters before the text is shown.
            Me.WebBrowser1.DocumentText = System.Web.HttpUtility.HtmlDecode(Html)
            Exit Sub
        Catch ex As Exception
            ShowMessage(ex.Message, "Please connect to internet")
        End Try

    End Sub
    Public Sub TranslateText(ByVal input As String, ByVal languagePair1 As String, ByVal languagePairTarget As String)

        Try
            Dim translateUrl As String = System.String.Format("http://translate.google.com.my/translate_t?hl=en&ie=UTF-8&text={0}&sl={1}&tl={2}#", System.Web.HttpUtility.UrlEncode(input), languagePair1, languagePairTarget)
            ' Navigate only starts the load. The result is read later in web_DocumentCompleted,
            ' once the page has finished.
            Me.WebBrowser1.Navigate(translateUrl)
            Exit Sub
        Catch ex As Exception
            ShowMessage(ex.Message, "")
        End Try
    End Sub

    Public Sub TranslateTextWeb(ByVal input As String, ByVal languagePair1 As String, ByVal languagePairTarget As String)
        Try
            Dim translateUrl As New System.Text.StringBuilder()
            ' Builds the same query as TranslateText, without the trailing '#'.
            translateUrl.Append("http://translate.google.com.my/translate_t?hl=en&ie=UTF-8&text=")
            translateUrl.Append(System.Web.HttpUtility.UrlEncode(input))
            translateUrl.Append("&sl=")
            translateUrl.Append(languagePair1)
            translateUrl.Append("&tl=")
            translateUrl.Append(languagePairTarget)

            ' The address and a title go to a separate WebBrowserDialog1, shown without blocking.
            ' WebBrowser1 and its handlers are not used, so nothing is appended to the result box.
            Dim WebDialog As New WebBrowserDialog1
            WebDialog.GoUrl = translateUrl.ToString
            WebDialog.GoTitle = "Translate : " & input
            WebDialog.Show()

        Catch ex As Exception
            ShowMessage(ex.Message, "")
        End Try
    End Sub


    Public Sub TranslateTextChinese(ByVal input As String, ByVal languagePair1 As String, ByVal languagePairTarget As String)
        Try
            Dim translateUrl As New System.Text.StringBuilder()
            translateUrl.Append("http://translate.google.com.my/translate_t?hl=en&ie=UTF-8&text=")
            translateUrl.Append(System.Web.HttpUtility.UrlEncode(input))
            translateUrl.Append("&sl=")
            translateUrl.Append(languagePair1)
            translateUrl.Append("&tl=")
            translateUrl.Append(languagePairTarget)

            ' Downloads the page here and decodes it explicitly as UTF-8, instead of letting
            ' WebBrowser1 navigate, then hands the HTML to the browser as document text.
            Dim request As WebRequest = WebRequest.Create(translateUrl.ToString())
            ' DefaultCredentials sends the current Windows user's credentials if the server or
            ' proxy asks for them.
            request.Credentials = System.Net.CredentialCache.DefaultCredentials
            Dim response As WebResponse = request.GetResponse()
            Dim dataStream As Stream = response.GetResponseStream()
            Dim reader As New StreamReader(dataStream, System.Text.Encoding.UTF8)
            Dim responseFromServer As String = reader.ReadToEnd()

            WebBrowser1.DocumentText = responseFromServer

            ' Clean up the streams.
            reader.Close()
            response.Close()
        Catch ex As System.Net.WebException
            ' A WebException, meaning a network or HTTP failure, gets a retry message; any other
            ' error shows its own message.
            ShowMessage("Please try again.", "Translate Error")
        Catch ex As Exception
            ShowMessage(ex.Message, "Please connect to internet")
        End Try

    End Sub

    Public Sub web_Navigating(ByVal sender As Object, ByVal e As WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        Try
            ' Clears alreadygetresult so the next completed page is parsed.
            Me.ToolStripLabel7StatueText.Text = "searching.."
            alreadygetresult = False
        Catch ex As Exception

        End Try
    End Sub
    Public Sub web_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        Try
            ' DocumentCompleted can fire more than once for one page, for example once per frame.
            ' The Complete state, the "done" status text and the flag together let only the first
            ' finished pass read the text.
            If (WebBrowser1.ReadyState = WebBrowserReadyState.Complete) And WebBrowser1.StatusText.ToLower.Trim = "done" Then
                If alreadygetresult = True Then Exit Sub
                alreadygetresult = True
                Dim str As String = WebBrowser1.DocumentText
                Me.ToolStripLabel7StatueText.Text = "checking data.."
                ' The visibility of the Google Translate drop-down decides which page layout is
                ' parsed: the translate page's textarea, or the dictionary page's description.
                If ToolStripDropDownButton11GoogleTranslate.Visible = True Then
                    'code text translate
                    Dim i As Integer = str.IndexOf("<textarea name=utrans", 0)
                    Dim j As Integer = str.IndexOf(">", i)
                    Dim k As Integer = str.IndexOf("</textarea>", i)
                    str = str.Substring(j, k - j)

                    str = HttpUtility.HtmlDecode(str)
                    str = str.Replace(">", "")
                    ' Results are appended on a new line, so the result box builds up across
                    ' lookups.
                    ToolStripTextBox1Result.Text += vbCrLf + str
                    ' An empty string means the textarea was empty.
                    If str.Length <= 0 Then
                        MsgBox("Can not found in google translate.", MsgBoxStyle.Information)
                    End If
                Else
                    'code text dictionary
                    Me.WebBrowser1.Stop()

                    ' Reads the description text from "content=" up to the first "-" after
                    ' "description". For example, description" content="hello - more gives
                    ' content="hello followed by a space. Trim removes the trailing space and the
                    ' Replace removes content=" to leave hello.
                    Dim i As Integer = str.IndexOf("description", 0)
                    Dim j As Integer = str.IndexOf("content=", i)
                    Dim k As Integer = str.IndexOf("-", i)

                    str = str.Substring(j, k - j)

                    str = HttpUtility.HtmlDecode(str)

                    ' Builds the literal content=" with its double quote, which is removed from
                    ' the front of the text.
                    Dim input As New System.Text.StringBuilder()
                    input.Append("content=")
                    input.Append("""")
                    str = str.Trim.Replace(input.ToString, "")
                    ToolStripTextBox1Result.Text += vbCrLf + str

                    Me.ToolStripLabel7StatueText.Text = ""
                    If str.Length <= 0 Then
                        MsgBox("Can not found in google dictionary.", MsgBoxStyle.Information)
                    End If
                End If

            End If

            ' The status label is cleared on every pass, whichever branch ran.
            Me.ToolStripLabel7StatueText.Text = ""
        Catch ex As Exception
            ShowMessage(ex.Message, "")
        End Try

    End Sub
    ''' <summary>
    ''' The text to look up is searchText when it is given. Otherwise it is the selected list item,
    ''' and with no selection it is the trimmed text of TextBox1MouseKey.
    ''' </summary>
    Public Sub GoogleTranslateSelectedText(ByVal lbox As ListBox, Optional searchText As String = "")
        Dim InputText As String = ""

        If lbox.SelectedItem Is Nothing Then
            InputText = TextBox1MouseKey.Text.Trim
        Else
            InputText = lbox.Items(lbox.SelectedIndex).ToString
        End If
        If searchText.Length > 0 Then
            InputText = searchText
        End If

        Try
            'auto check internet
            Dim nw = My.Computer.Network.IsAvailable

            ' When the network check fails, the status shows "not connected!", but Exit Try only
            ' leaves this check, and the lookup below still runs.
            Select Case nw
                Case False
                    Me.ToolStripLabel7StatueText.Text = "not connected!"
                    Exit Try
                Case True
            End Select
        Catch ex As Exception

        End Try

        Try

            Dim GetCodeFrom As String = GoogleGetCodeID(ToolStripComboBox2GoogleTransFrom.SelectedIndex)
            Dim GetCodeTo As String = GoogleGetCodeID(ToolStripComboBox2GoogleTransTo.SelectedIndex)
            'get dictionary
            Dim OnlyTranslateFromTo As Boolean = False
            ' The displayed language names are passed in. When a matching dictionary entry exists,
            ' GoogleDictionaryResult decides the outcome, and a True result skips the web
            ' translation; otherwise the flag stays False.
            If GoogleTranslateandDictionary(ToolStripComboBox2GoogleTransFrom.Items(ToolStripComboBox2GoogleTransFrom.SelectedIndex).ToString, ToolStripComboBox2GoogleTransTo.Items(ToolStripComboBox2GoogleTransTo.SelectedIndex).ToString) = True Then

                OnlyTranslateFromTo = GoogleDictionaryResult(InputText)
            End If
            If OnlyTranslateFromTo = False Then

                ' When the selected dictionary name starts with "chinese" or "russian",
                ' case-insensitively, the page is downloaded and decoded as UTF-8 by
                ' TranslateTextChinese instead of being loaded by navigation.
                If Me.ToolStripDictionaries.Items(Me.ToolStripDictionaries.SelectedIndex).ToString.ToLower.StartsWith("chinese") Or Me.ToolStripDictionaries.Items(Me.ToolStripDictionaries.SelectedIndex).ToString.ToLower.StartsWith("russian") Then
                    TranslateTextChinese(InputText, GetCodeFrom, GetCodeTo)

                Else
                    TranslateText(InputText, GetCodeFrom, GetCodeTo)
                End If

            End If

        Catch ex2 As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Selects a matching entry in the dictionary combo as a side effect and returns True, or
    ''' returns False and leaves the selection unchanged. Equal names look for an entry starting
    ''' with "English dictionary"; different names look for one starting with, say, "English -
    ''' French". FindString matches prefixes and ignores case.
    ''' </summary>
    Public Function GoogleTranslateandDictionary(ByVal transfrom As String, ByVal transto As String) As Boolean
        Dim Go As Boolean = False
        Try

            If transfrom = transto Then
                Dim sc As Integer = Me.ToolStripComboBox2GoogleDictionaryLang.FindString(transfrom & " dictionary")
                If sc = -1 Then Exit Try
                Me.ToolStripComboBox2GoogleDictionaryLang.SelectedIndex = sc
                Go = True
                Exit Try
            End If
            Dim i As Integer = Me.ToolStripComboBox2GoogleDictionaryLang.FindString(transfrom & " - " & transto)
            If Not i = -1 Then
                Me.ToolStripComboBox2GoogleDictionaryLang.SelectedIndex = i
                Go = True
            End If

        Catch ex As Exception

        End Try

        Return Go
    End Function

    'Right click translate menu
    Private Sub TranslateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TranslateToolStripMenuItem.Click
        Try
            ' Tab 0 translates from the English word list and tab 1 from the prediction list; any
            ' other tab does nothing.
            Select Case Me.TabControl4.SelectedIndex
                Case 0
                    GoogleTranslateSelectedText(Me.ListBox1EnglishWord)
                    Exit Try
                Case 1
                    GoogleTranslateSelectedText(Me.ListBox1WordPrediction)
                    Exit Try

            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UseWebBrowserToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseWebBrowserToolStripMenuItem1.Click
        Try

            ' Same input and codes as ToolStripButton27_Click, but the page opens in a separate
            ' window through TranslateTextWeb.
            Dim InputText As String = ListBox1EnglishWord.Items(ListBox1EnglishWord.SelectedIndex).ToString
            Dim GetCodeFrom As String = GoogleGetCodeID(ToolStripComboBox2GoogleTransFrom.SelectedIndex)

            Dim GetCodeTo As String = GoogleGetCodeID(ToolStripComboBox2GoogleTransTo.SelectedIndex)

            TranslateTextWeb(InputText, GetCodeFrom, GetCodeTo)

        Catch ex2 As Exception

        End Try
    End Sub

    Private Sub GoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoToolStripMenuItem.Click
        Try
            ' Opens the Google language tools page through the shell, so the user's default
            ' browser loads it.
            System.Diagnostics.Process.Start("http://www.google.com.my/language_tools?hl=en")
        Catch ex As Exception

        End Try
    End Sub

    'Richtextbox drag and drop method
    Private Sub RTF_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            ' A left-button press over selected text starts a drag that carries the selected text
            ' as a string and allows either a move or a copy.
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Dim RTF = DirectCast(sender, RichTextBox)
                If RTF.SelectedText.Length > 0 Then RTF.DoDragDrop(RTF.SelectedText, DragDropEffects.Move Or DragDropEffects.Copy)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub RichTextBox1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Try
            Dim RTF = DirectCast(sender, RichTextBox)
            ' Only text is accepted; anything else shows the no-drop cursor.
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Move

            Else
                e.Effect = DragDropEffects.None
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub richTextBox1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Try
            Dim RTF = DirectCast(sender, RichTextBox)
            If e.Data.GetDataPresent(DataFormats.Text) Then
                ' The dropped text replaces the target box's current selection, or is inserted at
                ' the caret when nothing is selected.
                RTF.SelectedText = e.Data.GetData("System.String", True).ToString
            End If
        Catch ex As Exception

        End Try
    End Sub

    'wave to text
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Try
            Dim dialog As New WaveToTextDialog1
            dialog.ShowDialog()
            If dialog.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Blocks the UI thread for one second, then opens wavTotxt.rtf from the startup
                ' folder as a tab page.
                Thread.Sleep(1000)
                Dim filePath As String = Application.StartupPath & "\wavTotxt.rtf"


                OpenTheFileToTabPage(filePath, False)
            End If

        Catch ex As Exception

        End Try
    End Sub

    'voice to text
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Try
            Dim dialog As New VoiceToTextDialog1
            dialog.ShowDialog()
            If dialog.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Blocks the UI thread for one second, then opens voiceTotxt.rtf from the startup
                ' folder as a tab page.
                Thread.Sleep(1000)
                Dim filePath As String = Application.StartupPath & "\voiceTotxt.rtf"

                OpenTheFileToTabPage(filePath, False)
            End If

        Catch ex As Exception

        End Try
    End Sub

    'Edit option
    Private Sub ToolStripMenuItem9Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9Copy.Click
        Try

            ' TabControl1.Controls holds the tab pages in tab order, and each command treats the
            ' page's first control as its RichTextBox. If that control is not one, the cast throws
            ' and the empty Catch ignores the command.
            Dim tpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim rtb As RichTextBox = tpage.Controls(0)
            rtb.Copy()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem9Cut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9Cut.Click
        Try

            Dim tpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim rtb As RichTextBox = tpage.Controls(0)
            rtb.Cut()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem9Paste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9Paste.Click
        Try
            Dim tpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim rtb As RichTextBox = tpage.Controls(0)
            rtb.Paste()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem9Picture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9Picture.Click
        Try
            Dim tpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim rtb As RichTextBox = tpage.Controls(0)

            ' Inserts the picture by putting the bitmap on the clipboard and pasting it, which
            ' replaces whatever the clipboard held. A file that cannot be loaded as an image shows
            ' the exception message.
            If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim img As New System.Drawing.Bitmap(OpenFileDialog2.FileName)
                My.Computer.Clipboard.SetImage(img)
                rtb.Paste()
            End If
        Catch ex As Exception
            ShowMessage(ex.Message, "")
        End Try
    End Sub

    Private Sub ToolStripMenuItem9Undo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9Undo.Click
        Try

            Dim tpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim rtb As RichTextBox = tpage.Controls(0)
            rtb.Undo()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem9Redo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9Redo.Click
        Try

            Dim tpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim rtb As RichTextBox = tpage.Controls(0)
            rtb.Redo()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem9Bullet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9Bullet.Click
        Try
            Dim tpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim tag = tpage.Tag
            ' The bullet, font, color and date commands act only when the page's Tag is "rtf"; any
            ' other tag does nothing.
            Select Case tag
                Case "rtf"
                    Dim rtb As RichTextBox = tpage.Controls(0)
                    ' Toggles bullets for the selected paragraphs.
                    If rtb.SelectionBullet = True Then
                        rtb.SelectionBullet = False
                    Else
                        rtb.SelectionBullet = True
                    End If
                    Exit Try
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem9FontStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9FontStyle.Click
        Try
            Dim tpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim tag = tpage.Tag
            Select Case tag
                Case "rtf"
                    Dim rtb As RichTextBox = tpage.Controls(0)


                    ' Preloads the dialog with the selection's font and color. SelectionFont is
                    ' Nothing when the selection mixes fonts.
                    Me.FontDialog1.Font = rtb.SelectionFont
                    Me.FontDialog1.Color = rtb.SelectionColor
                    If Me.FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        rtb.SelectionFont = Me.FontDialog1.Font
                        rtb.SelectionColor = Me.FontDialog1.Color
                    End If
                    Exit Try
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem9Bookmark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        BookmarkCreate()
    End Sub

    Private Sub ToolStripMenuItem9Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9Color.Click
        Try
            Dim tpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim tag = tpage.Tag
            Select Case tag
                Case "rtf"
                    Dim rtb As RichTextBox = tpage.Controls(0)

                    If Me.ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        rtb.SelectionColor = Me.ColorDialog1.Color

                    End If
                    Exit Try
            End Select
        Catch ex As Exception

        End Try
    End Sub


    Private Sub ToolStripMenuItem9Date_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9Date.Click
        Try
            Dim tpage As TabPage = TabControl1.Controls(TabControl1.SelectedIndex)
            Dim tag = tpage.Tag
            Select Case tag
                Case "rtf"
                    Dim rtb As RichTextBox = tpage.Controls(0)

                    ' Inserts today's date in the current culture's short date format, replacing
                    ' any selected text.
                    rtb.SelectedText = Today.Date.ToShortDateString

                    Exit Try
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem9CloseTabPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9CloseTabPage.Click
        closeSelectedTabPage()
    End Sub
End Class
