' Handles word prediction and speech for rich text boxes. Handlers that take KeyEventArgs find the
' word around the caret, and RichTextWordsDetectAction passes it through the field
' RichTextDetectedWord to RichSetWordsData. RichSetWordsData filters the dictionaries by prefix,
' binds ListBox1Autocomplete, shows or hides FlowLayoutPanel1 and may speak an exact match.
' RichTextAutoReadWithType, which takes KeyPressEventArgs, moves that panel next to the caret,
' cancels speech on Backspace or Escape, and speaks on space, Enter or a question mark. The field
' previousWord links the two paths: RichSetWordsData sets it, and whichever path speaks it clears
' it.
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Speech
Imports System.Speech.Synthesis
Imports System.Speech.Recognition
Imports System.Threading.Thread
Imports System.Windows.Markup
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs three separate Try blocks, so a failure in one does not stop the next: panel placement,
    ''' speech for special keys, and clearing TextBox1MouseKey. A Return inside the second block
    ''' also skips the third. Only the first block reports errors, with a message box; the other two
    ''' swallow them.
    ''' </summary>
    Private Sub RichTextAutoReadWithType(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        Try
            ' Panel placement happens only while prediction is switched on; the speech keys in the
            ' second block are handled either way.
            If (EnableToolStripMenuItem.Checked) Then

                Dim RichTextBox1 = CType(sender, System.Windows.Forms.RichTextBox)

                Select Case e.KeyChar
                    Case Chr(13)
                        ' Enter hides the prediction panel instead of moving it.
                        FlowLayoutPanel1.Visible = False

                    Case Else
                        With RichTextBox1

                            ' Starts from the caret's pixel point, moved down by one rounded-up
                            ' line height plus 30 and right by 2. The branches below then put the
                            ' panel under the caret in the upper part of the box and above it
                            ' lower down.
                            Dim position = .GetPositionFromCharIndex(.SelectionStart)
                            position.Y = position.Y + Math.Ceiling(.Font.GetHeight()) + 30
                            position.X = position.X + 2
                            ' The split point is 60% of the box height, rounded: a 300-pixel-high
                            ' box splits at 180.
                            Dim textboxTotalHeighthalf As Integer = Math.Round(RichTextBox1.Height * 0.6)
                            ' Both right-edge checks use X after the 2-pixel shift but before the
                            ' 25-pixel or overflow adjustment.
                            Dim FlowLayoutPanel1XpostionWidth = (position.X + FlowLayoutPanel1.Width)
                            Dim RichTextbox1Width = RichTextBox1.Width
                            Dim FlowLayoutPanel1YpostionHeigth = (position.Y + FlowLayoutPanel1.Height)
                            Dim RichTextBox1height = RichTextBox1.Height
                            'Auto Shownext word start
                            If (position.Y < textboxTotalHeighthalf) Then
                                'At the first line show below the text start
                                position.Y = position.Y - Math.Ceiling(.Font.GetHeight())

                                ' Worked example: caret at (100, 20), font height 15.2 rounded up
                                ' to 16, panel 200 wide, box 250 wide and 300 high. Y = 20+16+30 =
                                ' 66, which is under 180, so Y becomes 50. X = 102, and 102+200 =
                                ' 302 > 250, so X = 102 − 52 − 40 = 10, and the panel's right edge
                                ' ends 40 pixels inside the box.
                                If (FlowLayoutPanel1XpostionWidth > RichTextbox1Width) Then
                                    position.X = position.X - Math.Round(FlowLayoutPanel1XpostionWidth - RichTextbox1Width) - 40
                                Else
                                    ' With room on the right, the panel sits 27 pixels right of
                                    ' the caret point in total.
                                    position.X = position.X + 25
                                End If

                            Else

                                If (FlowLayoutPanel1XpostionWidth > RichTextbox1Width) Then
                                    ' In the lower part, the panel's bottom edge ends 35 pixels
                                    ' above the bottom of the caret's line. With caret Y 200, line
                                    ' height 16 and panel height 120: 200+16+30−185 = 61, so the
                                    ' bottom is at 181.
                                    position.Y = position.Y - Math.Round((FlowLayoutPanel1.Height + 65))
                                    position.X = position.X - Math.Round(FlowLayoutPanel1XpostionWidth - RichTextbox1Width) - 40
                                Else
                                    position.Y = position.Y - Math.Round((FlowLayoutPanel1.Height + 65))
                                    position.X = position.X + 25
                                End If

                            End If
                            'Auto Shownext word end

                            If FlowLayoutPanel1.Visible = False Then

                            Else

                            End If
                            With FlowLayoutPanel1
                                'Position the next text according to cursor of the text
                                .Location = position
                                ' Reparenting to the sender makes Location relative to that text
                                ' box, so this one panel follows whichever box raised the event.
                                .Parent = CType(sender, System.Windows.Forms.Control)

                            End With

                        End With

                End Select
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try

            Dim RichTextBox1 = CType(sender, System.Windows.Forms.RichTextBox)


            ' Cleared on every key press, before any key-specific handling.
            RichTextBox1Sentence.Text = ""
            ' AscW of Backspace is 8, the value of Keys.Back, so Backspace stops only spDotNet2;
            ' Escape below stops both synthesizers.
            If AscW(e.KeyChar) = Keys.Back Then
                If (spDotNet2.State = SynthesizerState.Speaking) Then
                    spDotNet2.SpeakAsyncCancelAll()
                Else


                End If
            End If

            If AscW(e.KeyChar) = Keys.Escape Then
                If (spDotNet2.State = SynthesizerState.Speaking) Then
                    spDotNet2.SpeakAsyncCancelAll()
                Else

                End If
                If (spDotNet.State = SynthesizerState.Speaking) Then
                    spDotNet.SpeakAsyncCancelAll()
                Else

                End If
            End If

            'check which word start cursor are clicked
            If (RichTextBox1.SelectionStart < RichTextBox1.TextLength) Then
                RichTextBox1Sentence.Text = ""
                OriginalText = ""

            Else

            End If
            ''add on 9may2017 start
            If ByLetterToolStripMenuItemByletter.CheckState = CheckState.Checked Then

                ' In letter-by-letter mode each typed character is spoken on its own, ahead of any
                ' word or paragraph speech below.
                Dim words As String = e.KeyChar
                TypeWhileSpeech2(words, 100, 0)

            End If

            ''add on 9may2017 end
            Dim previousTypedWord As String = ""
            ' Enter and the question mark return early when paragraph speech is off, which also
            ' skips the third Try block.
            Select Case e.KeyChar
                Case " "
                    ' A space speaks the field previousWord, which RichSetWordsData sets and
                    ' clears while prediction is on; with it off, the word before the caret.
                    If Not EnableToolStripMenuItem.Checked Then previousWord = RichTextBox1.Text.Substring(0, RichTextBox1.SelectionStart).Split(" "c, ChrW(10)).Last()
                    Richtextreadwordifnotfoundindictionary(previousWord)
                ' A full stop triggers nothing here.
                Case "."
                Case Chr(13)
                    If ParagraphPressEnterKeyToolStripMenuItem.CheckState = CheckState.Unchecked Then Return

                    Dim pos As Integer = RichTextBox1.SelectionStart
                    ' With the caret at 0, Substring(−1, 1) throws and the Catch silently drops
                    ' the key.
                    Dim pracheck As String = RichTextBox1.Text.Substring(pos - 1, 1).Trim()
                    ' The paragraph is the line holding the caret, taken here as it now stands.
                    RichTextparagraph = (RichTextBox1.Text & ChrW(10)).Substring(RichTextBox1.Text.LastIndexOf(ChrW(10), pos - 1) + 1).Split(ChrW(10))(0)
                    ' Example: for the text "ab", a line feed, then "cd", with the caret at 5,
                    ' LastIndexOf finds the feed at 2, so the paragraph is "cd". Both branches
                    ' speak it.
                    If pracheck = "." Then
                        Richtextreadwordifnotfoundindictionary(RichTextparagraph)
                    Else
                        Richtextreadwordifnotfoundindictionary(RichTextparagraph)
                    End If
                Case "?"
                    If ParagraphPressEnterKeyToolStripMenuItem.CheckState = CheckState.Unchecked Then Return
                    TextBox1MouseKey.Text = ""
                    Dim paragraphDetect As String = ""
                    ' Speaks everything from KeyEnterStartPoint up to the caret, then moves
                    ' KeyEnterStartPoint to the caret so the next question mark speaks only newer
                    ' text. With the start at 0 and "how are you" typed, the first question mark
                    ' speaks all of it and sets the start to 11.
                    If (RichTextBox1.SelectionStart < RichTextBox1.TextLength) Then
                        ' If text was deleted so that KeyEnterStartPoint lies past the caret, the
                        ' length goes negative, Substring throws, and the start point is not
                        ' moved.
                        paragraphDetect = RichTextBox1.Text.Substring(KeyEnterStartPoint, RichTextBox1.SelectionStart - KeyEnterStartPoint)
                    Else
                        paragraphDetect = RichTextBox1.Text.Substring(KeyEnterStartPoint, RichTextBox1.TextLength - KeyEnterStartPoint)
                    End If

                    TypeWhileSpeech2(paragraphDetect, 100, 0)

                    KeyEnterStartPoint = RichTextBox1.SelectionStart

                Case Else
            End Select
        Catch ex As Exception
        End Try
        Try

            Dim RichTextBox1 = CType(sender, System.Windows.Forms.RichTextBox)

            ' A space clears TextBox1MouseKey only while ListBox1EnglishWord has items.
            If (ListBox1EnglishWord.Items.Count > 0) Then


                Select Case e.KeyChar
                    Case " "
                        TextBox1MouseKey.Text = ""
                    Case Else
                End Select

            End If

        Catch ex As Exception
        End Try



    End Sub
    ''' <summary>
    ''' Callers in this file pass a start index and a length, so RichTextReplaceEnd ends up holding
    ''' a length, not an end index.
    ''' </summary>
    Sub RichTextReplaceLocation(ByVal startpoint As Integer, ByVal endpoint As Integer)
        Try

            RichTextReplaceStart = startpoint
            RichTextReplaceEnd = endpoint

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Finds the word at or before the caret. With text after the caret, it bounds the caret's line
    ''' by line breaks and picks the word by spaces inside it. With the caret at the end, it takes
    ''' the text from the last space and, separately, the last line. Each match goes through
    ''' RichTextWordsDetectAction, so one key can cause several calls, and the last one sets
    ''' RichTextDetectedWord and the replace location.
    ''' </summary>
    Sub RichTextAutoText(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If (EnableToolStripMenuItem.Checked) Then

                Dim RichTextBox1 = CType(sender, System.Windows.Forms.RichTextBox)
                Dim currentCursorPoint As Integer = RichTextBox1.SelectionStart
                Dim backwardwordStart As Integer = 0

                'Yes can be find the space front of the current cursor
                If (currentCursorPoint < RichTextBox1.TextLength) Then

                    Dim firstLineBackwardPoint As Integer = 0
                    Dim secondLineBackwardPoint As Integer = 0
                    Dim firstLineFrontPoint As Integer = 0
                    ' The paragraph runs to the end of the text unless a line break follows the caret.
                    Dim secondLineFrontPoint As Integer = RichTextBox1.TextLength
                    Dim SecondParagraphText As String = ""
                    ' CountBackword ends as the caret's offset from the line start plus one when a
                    ' line break comes before the caret, because the loop also counts the step
                    ' that finds the break. When there is no such break it equals the caret index.
                    Dim CountBackword As Integer = 0

                    ''Works on second paragraph start
                    ' With the caret at 0 there is no character before it, so the search starts at 1.
                    For i As Integer = Math.Max(currentCursorPoint, 1) To RichTextBox1.TextLength

                        ' secondLineFrontPoint becomes the index just past the first line break at
                        ' or after caret − 1, so the paragraph text below keeps that break at its
                        ' end.
                        If detectisitanewline(RichTextBox1.Text(i - 1)) = True Then
                            'for counting second paragarph
                            secondLineFrontPoint = i

                            Exit For


                        End If
                    Next

                    ''Works on second paragraph end

                    ''Works on front of paragraph start
                    Dim frontDeteCount As Integer = currentCursorPoint
                    Dim firstParagraphFrontDetcFlg As Boolean = False
                    ' Walks back from the caret to the nearest line break; backwardwordStart ends
                    ' on that break's own index, or on 0 when no break comes before the caret.
                    While (Not firstParagraphFrontDetcFlg)
                        If (frontDeteCount <> 0) Then
                            If detectisitanewline(RichTextBox1.Text(frontDeteCount - 1)) = True Then
                                firstLineFrontPoint = frontDeteCount
                                firstParagraphFrontDetcFlg = True
                            End If
                            frontDeteCount = frontDeteCount - 1
                            CountBackword = CountBackword + 1
                        Else
                            firstParagraphFrontDetcFlg = True
                        End If
                    End While
                    backwardwordStart = frontDeteCount
                    ''Works on front of paragraph end

                    ''first if Replacement start
                    SecondParagraphText = RichTextBox1.Text.Substring(firstLineFrontPoint, secondLineFrontPoint - firstLineFrontPoint)
                    ' Example: for "ab", a line feed, "cd", a line feed, "ef", with the caret at
                    ' 5, the scans give line start 3, secondLineFrontPoint 6 and CountBackword 3.
                    ' The paragraph is "cd" plus its line feed.
                    RichTextparagraph = SecondParagraphText
                    ''first if Replacement End
                    If (SecondParagraphText.Length = CountBackword) Then

                        ' In that example the lengths are equal, so the whole line is the word.
                        ' Its start is backwardwordStart + 1 = 3 and its length is caret − 3 = 2;
                        ' RichSetWordsData later turns the feed into a space and trims it.
                        Dim DplacementSecondPararStart As Integer = 0
                        Dim DplacementSecondPararLength As Integer = 0
                        DplacementSecondPararStart = 0
                        DplacementSecondPararLength = SecondParagraphText.Length

                        Dim firstParagraphAutoWord = SecondParagraphText.Substring(DplacementSecondPararStart, DplacementSecondPararLength)
                        Dim DecisionsecondPargraphStartFinal = backwardwordStart + DplacementSecondPararStart + 1

                        RichTextWordsDetectAction(firstParagraphAutoWord, DecisionsecondPargraphStartFinal, RichTextBox1.SelectionStart - DecisionsecondPargraphStartFinal, e)

                    End If


                    ' The three checks below are not exclusive; more than one can fire on one key
                    ' press, each overwriting the previous detected word.
                    If (SecondParagraphText.IndexOf(" ") <> -1) Then

                        Dim decisionsecondPargraphStartPoint As Integer = 0
                        Dim decisionsecondPargraphLength As Integer = 0
                        ''''Checking last word have space or not start
                        If (SecondParagraphText(CountBackword - 1) = " ") Then
                            ' With no line break before the caret, CountBackword − 1 is the
                            ' character just before the caret; after a break it is the character
                            ' at the caret. With the caret at 0 the index is −1, and the throw
                            ' ends the handler through the outer Catch.
                            Dim secondParagraphLastWordDetcFlg = False
                            Dim secondDeteCount = CountBackword - 1

                            While (Not secondParagraphLastWordDetcFlg)
                                If (secondDeteCount <> 0) Then
                                    secondDeteCount = secondDeteCount - 1


                                    If (SecondParagraphText(secondDeteCount) = " ") Then
                                        secondParagraphLastWordDetcFlg = True
                                        decisionsecondPargraphStartPoint = secondDeteCount
                                    Else


                                    End If
                                Else
                                    secondParagraphLastWordDetcFlg = True

                                End If
                            End While
                            decisionsecondPargraphStartPoint = secondDeteCount
                            decisionsecondPargraphLength = CountBackword

                            Dim secondParagraphAutoWord = SecondParagraphText.Substring(decisionsecondPargraphStartPoint, decisionsecondPargraphLength - decisionsecondPargraphStartPoint)
                            Dim DecisionsecondPargraphStartFinal = backwardwordStart + decisionsecondPargraphStartPoint + 1
                            RichTextWordsDetectAction(secondParagraphAutoWord, DecisionsecondPargraphStartFinal, RichTextBox1.SelectionStart - DecisionsecondPargraphStartFinal, e)
                        End If

                        ' When the line length equals CountBackword, the word runs from the last
                        ' space before CountBackword − 1 to the end of the line, the line break
                        ' included. If no space is found, the scan stops at 0 and the word starts
                        ' at the line start.
                        If (SecondParagraphText.Length = CountBackword) Then
                            Dim detetctcount = CountBackword - 1
                            Dim secondParagraphLastFullWordDetcFlg As Boolean = False
                            While (Not secondParagraphLastFullWordDetcFlg)
                                If (detetctcount <> 0) Then
                                    detetctcount = detetctcount - 1


                                    If (SecondParagraphText(detetctcount) = " ") Then

                                        secondParagraphLastFullWordDetcFlg = True
                                        decisionsecondPargraphStartPoint = detetctcount

                                    Else

                                    End If
                                Else
                                    secondParagraphLastFullWordDetcFlg = True


                                End If

                            End While
                            decisionsecondPargraphStartPoint = detetctcount
                            decisionsecondPargraphLength = SecondParagraphText.Length - detetctcount

                            Dim secondParagraphFirstAutoWord = SecondParagraphText.Substring(decisionsecondPargraphStartPoint, decisionsecondPargraphLength)

                            Dim DecisionsecondPargraphStartFinal = backwardwordStart + decisionsecondPargraphStartPoint + 1
                            RichTextWordsDetectAction(secondParagraphFirstAutoWord, DecisionsecondPargraphStartFinal, RichTextBox1.SelectionStart - DecisionsecondPargraphStartFinal, e)


                        End If
                        If (SecondParagraphText.Length <> CountBackword And SecondParagraphText(CountBackword - 1) <> " ") Then

                            Dim secondParagraphLastWordDetcFlg As Boolean = False
                            Dim secondDeteCount = CountBackword - 1

                            While (Not secondParagraphLastWordDetcFlg)
                                If (secondDeteCount <> 0) Then
                                    secondDeteCount = secondDeteCount - 1
                                    If (SecondParagraphText(secondDeteCount) = " ") Then
                                        secondParagraphLastWordDetcFlg = True
                                        decisionsecondPargraphStartPoint = secondDeteCount
                                    Else

                                    End If
                                Else
                                    secondParagraphLastWordDetcFlg = True
                                End If

                            End While
                            ' Scans forward from CountBackword − 1 to the next space, or to the
                            ' line end when i reaches the length; that index minus the start
                            ' becomes the substring length.
                            For i As Integer = CountBackword - 1 To SecondParagraphText.Length
                                If (i = SecondParagraphText.Length) Then
                                    decisionsecondPargraphLength = SecondParagraphText.Length
                                Else
                                    If (SecondParagraphText(i) <> " ") Then

                                    Else

                                        decisionsecondPargraphLength = i

                                        Exit For
                                    End If
                                End If

                            Next


                            decisionsecondPargraphStartPoint = secondDeteCount
                            decisionsecondPargraphLength = decisionsecondPargraphLength - decisionsecondPargraphStartPoint

                            Dim secondParagraphFirstAutoWord = SecondParagraphText.Substring(decisionsecondPargraphStartPoint, decisionsecondPargraphLength)

                            Dim DecisionsecondPargraphStartFinal = backwardwordStart + decisionsecondPargraphStartPoint + 1
                            RichTextWordsDetectAction(secondParagraphFirstAutoWord, DecisionsecondPargraphStartFinal, RichTextBox1.SelectionStart - DecisionsecondPargraphStartFinal, e)


                        End If
                    End If


                Else
                    ' The caret is at the end of the text here.
                    Dim firstLineTextLength As Integer = 0
                    Dim firstCalcuationLength As Integer = RichTextBox1.TextLength

                    ''Final Round and last word start First checking this ,When last still does not have currect fullword
                    If (RichTextBox1.Text.IndexOf(" ") <> -1) Then

                        firstLineTextLength = RichTextBox1.Text.LastIndexOf(" ", currentCursorPoint - 1)
                    Else

                        firstLineTextLength = 0

                    End If

                    firstCalcuationLength = firstCalcuationLength - firstLineTextLength
                    Dim FinalfirstAutoWord = RichTextBox1.Text.Substring(firstLineTextLength, firstCalcuationLength)

                    ' Here the start passed is the space's own index, whereas the mid-text cases
                    ' above pass the index after it.
                    RichTextWordsDetectAction(FinalfirstAutoWord, firstLineTextLength, firstCalcuationLength, e)
                    ''Final Round and last word end

                    ''Final Round and last word start Second checking this,When final word still does not have currect fullword
                    Dim lastSpaceDetectFlg = False
                    ' Second pass: the text after the last line break, sent only when it holds no
                    ' space. In "x y", a line feed, "zz", the first pass sends " y", the feed,
                    ' "zz" from the space at 1; this pass then sends "zz" at 4 with length 2,
                    ' overwriting it.
                    Dim lastCheckflgStartPoint As String = RichTextBox1.TextLength
                    Dim lastFoundFinalStart As Integer = 0
                    While (Not lastSpaceDetectFlg)


                        If (lastCheckflgStartPoint) <> 0 Then
                            If (detectisitanewline(RichTextBox1.Text((lastCheckflgStartPoint - 1))) = True) Then

                                lastFoundFinalStart = lastCheckflgStartPoint
                                lastSpaceDetectFlg = True

                            End If
                            lastCheckflgStartPoint = lastCheckflgStartPoint - 1
                        Else
                            lastSpaceDetectFlg = True

                        End If

                    End While


                    firstLineTextLength = lastFoundFinalStart
                    firstCalcuationLength = RichTextBox1.TextLength - firstLineTextLength
                    Dim lastfinalfirstAutoWord = RichTextBox1.Text.Substring(firstLineTextLength, firstCalcuationLength)
                    If lastfinalfirstAutoWord.IndexOf(" ") = -1 Then
                        RichTextWordsDetectAction(lastfinalfirstAutoWord, firstLineTextLength, firstCalcuationLength, e)
                        ''Final Round and last word end
                    End If


                    Exit Sub

                End If

            End If

        Catch ex As Exception
        End Try
    End Sub
    ''Rich TextAuto changes on 16-Feb2017 start
    Sub RichTextWordsDetectAction(ByVal DetectedWord As String, ByVal startpoint As String, ByVal textLength As String, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' The word must be stored before RichSetWordsData runs, because that method reads and
        ' normalizes RichTextDetectedWord; the String start and length are converted to Integer
        ' when passed on.
        RichTextDetectedWord = DetectedWord
        RichSetWordsData(e)
        RichTextReplaceLocation(startpoint, textLength)
    End Sub
    ''' <summary>
    ''' Finds the word around the caret using spaces only, ignoring line breaks. On the way it
    ''' writes a probe into the form's Text: "true" and then the index of the next line feed after
    ''' the caret when the character before the caret is a line break, otherwise "false".
    ''' </summary>
    Sub RichTextAutoTextold2(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If (EnableToolStripMenuItem.Checked) Then

                Dim RichTextBox1 = CType(sender, System.Windows.Forms.RichTextBox)
                Dim currentCursorPoint As Integer = RichTextBox1.SelectionStart
                ' The last space at or before the caret, clamped to 0 when there is none.
                Dim firstLineFrontPoint As Integer = RichTextBox1.Text.LastIndexOf(Space(1), currentCursorPoint)


                If (firstLineFrontPoint < 0) Then
                    firstLineFrontPoint = 0
                Else

                End If
                Dim firstLineTextLength As Integer = RichTextBox1.TextLength
                'When cursor shows like 123|
                'Yes can be find the space front of the current cursor
                If (currentCursorPoint < RichTextBox1.TextLength) Then

                    ' With the caret at 0 this reads index −1 and the Catch ends the handler. Of
                    ' the four IndexOf results below, only the last, the line feed search, is
                    ' kept.
                    If detectisitanewline(RichTextBox1.Text(RichTextBox1.SelectionStart - 1)) = True Then
                        Text = "true"

                        Dim newlinecheck As Integer = 0
                        newlinecheck = RichTextBox1.Text.IndexOf(" ", RichTextBox1.SelectionStart)
                        newlinecheck = RichTextBox1.Text.IndexOf(vbNewLine, RichTextBox1.SelectionStart)
                        newlinecheck = RichTextBox1.Text.IndexOf(Chr(13), RichTextBox1.SelectionStart)
                        newlinecheck = RichTextBox1.Text.IndexOf(Chr(10), RichTextBox1.SelectionStart)

                        Text = CStr(newlinecheck)
                    Else
                        Text = "false"

                    End If
                    ' ''When cursor shows like 123I | front don't have space start
                    If RichTextBox1.Text.Substring(RichTextBox1.SelectionStart, 1) = " " Then

                        ' A space right at the caret means the caret follows a word: the word runs
                        ' from the previous space, included, up to the caret, or from 0 when there
                        ' is no earlier space.
                        firstLineFrontPoint = RichTextBox1.Text.LastIndexOf(Space(1), RichTextBox1.SelectionStart - 1)
                        If (firstLineFrontPoint < 0) Then
                            firstLineFrontPoint = 0

                        End If
                        Dim firstCalcuationLength = (RichTextBox1.SelectionStart - firstLineFrontPoint)
                        RichTextDetectedWord = RichTextBox1.Text.Substring(firstLineFrontPoint, firstCalcuationLength)
                        RichSetWordsData(e)
                        RichTextReplaceLocation(firstLineFrontPoint, firstCalcuationLength)

                    Else
                        '''' ''When cursor shows like 123I | front don't have space End
                        '''' ''When cursor shows like 123I | End have space Start
                        If (RichTextBox1.Text.IndexOf(Space(1), RichTextBox1.SelectionStart) < 0) Or (RichTextBox1.Text.IndexOf(Space(1), RichTextBox1.SelectionStart) > 0) Then
                            firstLineTextLength = RichTextBox1.Text.IndexOf(Space(1), RichTextBox1.SelectionStart)

                            If (firstLineTextLength < 0) Then
                                ' No space after the caret: firstCalcuationStart works out to
                                ' firstLineFrontPoint itself, and the word runs from there to the
                                ' end of the text. With no space before the caret either, the −1
                                ' start makes Substring throw.
                                firstLineFrontPoint = RichTextBox1.Text.LastIndexOf(Space(1), RichTextBox1.SelectionStart)
                                Dim firstCalcuationStart = (RichTextBox1.TextLength - (RichTextBox1.TextLength - firstLineFrontPoint))
                                RichTextDetectedWord = RichTextBox1.Text.Substring(firstCalcuationStart, RichTextBox1.TextLength - firstLineFrontPoint)
                                RichSetWordsData(e)
                                RichTextReplaceLocation(firstCalcuationStart, RichTextBox1.TextLength - firstLineFrontPoint)
                            Else
                                Dim firstCalcuationStart = firstLineTextLength - (firstLineTextLength - firstLineFrontPoint)
                                RichTextDetectedWord = RichTextBox1.Text.Substring(firstCalcuationStart, firstLineTextLength - firstLineFrontPoint)
                                RichSetWordsData(e)
                                RichTextReplaceLocation(firstCalcuationStart, firstLineTextLength - firstLineFrontPoint)

                            End If

                        Else

                        End If
                    End If
                    ''' When cursor shows like 123I | middle don't have space End
                ElseIf (currentCursorPoint = RichTextBox1.TextLength) Then
                    ' At the end of the text, the word runs from the last space, or from 0, to the
                    ' end.
                    firstLineFrontPoint = RichTextBox1.Text.LastIndexOf(Space(1), RichTextBox1.SelectionStart - 1)

                    If (firstLineFrontPoint < 0) Then
                        firstLineFrontPoint = 0

                    End If
                    Dim firstCalcuationStart = RichTextBox1.TextLength - firstLineFrontPoint
                    RichTextDetectedWord = RichTextBox1.Text.Substring(firstLineFrontPoint, firstCalcuationStart)
                    RichSetWordsData(e)
                    RichTextReplaceLocation(firstLineFrontPoint, firstCalcuationStart)
                Else

                    'if Last have still space front
                    Dim firstCalcuationStart = RichTextBox1.TextLength - firstLineFrontPoint
                    ' This branch sets the word and builds predictions but records no replace
                    ' location.
                    RichTextDetectedWord = RichTextBox1.Text.Substring(firstLineFrontPoint, firstCalcuationStart)
                    RichSetWordsData(e)
                End If
            Else
                Exit Sub
            End If


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same space-based search as RichTextAutoTextold2, without the form-title probe or
    ''' the extra IndexOf test, and its last branch also records the replace location.
    ''' </summary>
    Sub RichTextAutoTextold(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try

            If (EnableToolStripMenuItem.Checked) Then

                Dim RichTextBox1 = CType(sender, System.Windows.Forms.RichTextBox)
                Dim currentCursorPoint As Integer = RichTextBox1.SelectionStart
                Dim firstLineFrontPoint As Integer = RichTextBox1.Text.LastIndexOf(Space(1), currentCursorPoint)

                If (firstLineFrontPoint < 0) Then
                    firstLineFrontPoint = 0
                Else
                End If
                Dim firstLineTextLength As Integer = RichTextBox1.TextLength
                'When cursor shows like 123|
                'Yes can be find the space front of the current cursor
                If (currentCursorPoint < RichTextBox1.TextLength) Then

                    ' ''When cursor shows like 123I | front don't have space start
                    If RichTextBox1.Text.Substring(RichTextBox1.SelectionStart, 1) = " " Then

                        firstLineFrontPoint = RichTextBox1.Text.LastIndexOf(Space(1), RichTextBox1.SelectionStart - 1)
                        If (firstLineFrontPoint < 0) Then
                            firstLineFrontPoint = 0

                        End If
                        Dim firstCalcuationLength = (RichTextBox1.SelectionStart - firstLineFrontPoint)

                        RichTextDetectedWord = RichTextBox1.Text.Substring(firstLineFrontPoint, firstCalcuationLength)
                        RichSetWordsData(e)
                        RichTextReplaceLocation(firstLineFrontPoint, firstCalcuationLength)

                    Else
                        '''' ''When cursor shows like 123I | front don't have space End
                        '''' ''When cursor shows like 123I | End have space Start
                        firstLineTextLength = RichTextBox1.Text.IndexOf(Space(1), RichTextBox1.SelectionStart)

                        If (firstLineTextLength < 0) Then
                            ' With no space after the caret, the search restarts from the caret
                            ' itself. If no space comes before it either, the −1 start makes
                            ' Substring throw and the Catch drops the key.
                            firstLineFrontPoint = RichTextBox1.Text.LastIndexOf(Space(1), RichTextBox1.SelectionStart)
                            Dim firstCalcuationStart = (RichTextBox1.TextLength - (RichTextBox1.TextLength - firstLineFrontPoint))
                            RichTextDetectedWord = RichTextBox1.Text.Substring(firstCalcuationStart, RichTextBox1.TextLength - firstLineFrontPoint)
                            RichSetWordsData(e)
                            RichTextReplaceLocation(firstCalcuationStart, RichTextBox1.TextLength - firstLineFrontPoint)
                        Else
                            Dim firstCalcuationStart = firstLineTextLength - (firstLineTextLength - firstLineFrontPoint)
                            RichTextDetectedWord = RichTextBox1.Text.Substring(firstCalcuationStart, firstLineTextLength - firstLineFrontPoint)
                            RichSetWordsData(e)
                            RichTextReplaceLocation(firstCalcuationStart, firstLineTextLength - firstLineFrontPoint)

                        End If


                    End If
                    ''' When cursor shows like 123I | middle don't have space End
                ElseIf (currentCursorPoint = RichTextBox1.TextLength) Then

                    firstLineFrontPoint = RichTextBox1.Text.LastIndexOf(Space(1), RichTextBox1.SelectionStart - 1)

                    If (firstLineFrontPoint < 0) Then
                        firstLineFrontPoint = 0

                    End If
                    Dim firstCalcuationLength = RichTextBox1.TextLength - firstLineFrontPoint
                    RichTextDetectedWord = RichTextBox1.Text.Substring(firstLineFrontPoint, firstCalcuationLength)
                    RichSetWordsData(e)
                    RichTextReplaceLocation(firstLineFrontPoint, firstCalcuationLength)
                Else

                    Dim firstCalcuationLength = RichTextBox1.TextLength - firstLineFrontPoint
                    RichTextDetectedWord = RichTextBox1.Text.Substring(firstLineFrontPoint, firstCalcuationLength)
                    RichSetWordsData(e)
                    RichTextReplaceLocation(firstLineFrontPoint, firstCalcuationLength)
                End If
            Else
                Exit Sub
            End If


        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Callers pass a single Char, widened to a one-character String, so the two-character
    ''' vbNewLine case never matches one; a lone CR or LF returns True.
    ''' </summary>
    Function detectisitanewline(ByVal value As String) As [Boolean]
        Dim isitNewLine As [Boolean] = False
        Select Case value
            Case vbNewLine
                isitNewLine = True
                Exit Select
            Case Chr(13)
                isitNewLine = True
                Exit Select
            Case Chr(10)
                isitNewLine = True
                Exit Select
        End Select
        Return isitNewLine
    End Function

    ''' <summary>
    ''' CRLF is replaced first so that each Windows line break gives one substitution, not two: "a",
    ''' CRLF, "b" with " " becomes "a b". Nothing and empty input come back unchanged.
    ''' </summary>
    Function ReplaceEnterKeyword(ByVal Value As String, Optional ByVal CharSubstitution As String = "") As String
        If Not String.IsNullOrEmpty(Value) Then
            With Value
                Value = .Replace(vbCrLf, CharSubstitution) _
                             .Replace(Chr(13), CharSubstitution) _
                             .Replace(Chr(10), CharSubstitution)
            End With
        End If
        Return Value
    End Function
    ''' <summary>
    ''' Builds the prediction list for RichTextDetectedWord and may speak the word. Candidates come
    ''' from autocompleteDictionaryDatabase, or from autocompleteDictionaryEnglishDefaultDatabase
    ''' when the first gives none. They are bound to ListBox1Autocomplete, and the panel shows only
    ''' when there are results. The first prefix match is selected and passed to the form's default
    ''' indexer. e is read only for its KeyCode, to skip speech on Enter.
    ''' </summary>
    Sub RichSetWordsData(ByVal e As System.Windows.Forms.KeyEventArgs)
        Try

            TextBox1AutoCompleteMeaning.Text = ""
            ' Line breaks become spaces before trimming, so a word taken across a line end, such
            ' as "cd" plus its feed, arrives as "cd".
            RichTextDetectedWord = ReplaceEnterKeyword(RichTextDetectedWord, " ").Trim
            ToolStripLabel7StatueText.Text = "[" + RichTextDetectedWord + "]"
            ' After the Trim the word has no outer spaces, so it never equals a single space, and
            ' previousWord takes every detected word, empty ones included.
            If RichTextDetectedWord <> " " Then

                previousWord = RichTextDetectedWord
            Else

            End If
            Dim masked_item As String = RichTextDetectedWord.Trim
            RichTextDetectedWordArray = New ArrayList
            ' With an empty word the array is rebuilt empty but not bound, so ListBox1Autocomplete
            ' keeps its previous items and the panel keeps its visibility.
            If (masked_item.Length > 0) Then
                ' The query matches prefixes ignoring case; the loop then keeps only
                ' case-sensitive matches unless CheckBox1showallWordPrediction is checked. For
                ' "te", "Tea" is dropped and "tea" is kept.
                Dim db_query1 = From div As DivDictionary In autocompleteDictionaryDatabase _
                                Let item As String = div.getdivWord _
                                Where item.StartsWith(masked_item, StringComparison.CurrentCultureIgnoreCase) _
                                Select item

                For Each item In db_query1

                    If CheckBox1showallWordPrediction.CheckState = CheckState.Unchecked Then

                        If item.StartsWith(masked_item) Then

                            RichTextDetectedWordArray.Add(item)

                        End If
                    Else

                        RichTextDetectedWordArray.Add(item)

                    End If

                Next
                If RichTextDetectedWordArray.Count = 0 Then
                    ' The fallback dictionary is filtered case-sensitively whatever the checkbox
                    ' says.
                    Dim dictionaryEng As IEnumerable(Of DivDictionary) = From entry In autocompleteDictionaryEnglishDefaultDatabase _
                                     Let word As DivDictionary = DirectCast(entry, DivDictionary) _
                                     Where word.getdivWord.StartsWith(masked_item, StringComparison.CurrentCultureIgnoreCase) _
                                     Select word

                    For Each e1 As DivDictionary In dictionaryEng
                        If e1.getdivWord.StartsWith(masked_item) Then

                            RichTextDetectedWordArray.Add(e1.getdivWord)

                        End If
                    Next
                End If
                If RichTextDetectedWordArray.Count = 0 Then

                    FlowLayoutPanel1.Visible = False
                Else

                    FlowLayoutPanel1.Visible = True
                    FlowLayoutPanel1.Font = New Font(FontFamily.GenericSerif, "10")
                End If

                ListBox1Autocomplete.BeginUpdate()
                ListBox1Autocomplete.DataSource = RichTextDetectedWordArray
                ' FindString matches a prefix ignoring case, so the first listed candidate that
                ' starts with the word is selected.
                ListBox1Autocomplete.SelectedIndex = ListBox1Autocomplete.FindString(masked_item)
                ListBox1Autocomplete.EndUpdate()
                ListBox1Autocomplete.Update()

                ' With no candidates SelectedIndex is −1, so reading that item throws and the
                ' Catch ends the method before the speech step below.
                Dim valued = ListBox1Autocomplete.Items.Item(ListBox1Autocomplete.SelectedIndex).ToString
                ' Whatever the form's default indexer returns for the selected word fills
                ' TextBox1AutoCompleteMeaning; an empty result clears it.
                Dim meaningSearch As String = Me(valued)

                If meaningSearch.Length > 0 Then
                    TextBox1AutoCompleteMeaning.Text = meaningSearch

                Else
                    TextBox1AutoCompleteMeaning.Text = ""

                End If

            End If

            ''Word complete speech start
            If SpeakWhenTextMatchDictionaryToolStripMenuItem.Checked = True Then

                ' FindStringExact compares whole items ignoring case, so typed "tea" counts as a
                ' match for a listed "Tea".
                Dim SpeakWhenTextMatchDictionary As Integer = ListBox1Autocomplete.FindStringExact(masked_item)

                If SpeakWhenTextMatchDictionary <> -1 Then

                    ' Single letters are skipped when SkipSingleCharactersToolStripMenuItem is
                    ' checked, and the Enter key never triggers speech here.
                    If SkipSingleCharactersToolStripMenuItem.Checked = True And masked_item.Length = 1 Then

                    Else
                        If e.KeyCode = Keys.Enter Then
                        Else
                            TypeWhileSpeech2(masked_item, 100, 0)
                            ' Clearing previousWord keeps the space handler in
                            ' RichTextAutoReadWithType from speaking this word again.
                            previousWord = ""
                        End If


                    End If
                Else
                    ' Without an exact match, speaking previousWord depends on typing-and-speak
                    ' being off, the detected word equalling a single space, and previousWord
                    ' being non-empty.
                    If ToolStripMenuItem1Typingandspeak.CheckState = CheckState.Unchecked Then
                        If RichTextDetectedWord = " " Then
                            If ListBox1Autocomplete.FindStringExact(masked_item) < 0 And previousWord.Length > 0 Then
                                If e.KeyCode = Keys.Enter Then

                                Else
                                    TypeWhileSpeech2(previousWord, 100, 0)
                                    previousWord = ""

                                End If
                            End If
                        Else


                        End If
                    Else


                    End If

                End If

            End If

            ''Word complete speech end

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Speaks the word and clears the field previousWord, so it is not spoken twice.
    ''' </summary>
    Sub Richtextreadwordifnotfoundindictionary(ByVal word As String)
        Try

            TypeWhileSpeech2(word, 100, 0)
            previousWord = ""
        Catch ex As Exception

        End Try
    End Sub
    ''Rich TextAuto changes on 16-Feb2017 end
    Sub ListboxWordPrediction(ByVal words As String)
        ' Fills ListBox1WordPrediction with every DicDatabase item that starts with the given
        ' text, ignoring case, and selects the first prefix match. Each item is cast to String, so
        ' a non-string entry throws inside the loop and the Catch leaves the list box as it was.
        Try
            Dim masked_item As String = words
            ListboxWordPredictionArrayList = New ArrayList

            ' An empty argument replaces ListboxWordPredictionArrayList with a new empty list but
            ' leaves the box bound to the old one.
            If (masked_item.Length > 0) Then
                Dim db_query1 = From item In DicDatabase _
                                Where DirectCast(item, String).StartsWith(masked_item, StringComparison.CurrentCultureIgnoreCase) _
                                Select item

                For Each item In db_query1


                    ListboxWordPredictionArrayList.Add(item)

                Next

                ListBox1WordPrediction.BeginUpdate()
                ListBox1WordPrediction.DataSource = ListboxWordPredictionArrayList
                ListBox1WordPrediction.SelectedIndex = ListBox1WordPrediction.FindString(masked_item)

                ListBox1WordPrediction.EndUpdate()
                ListBox1WordPrediction.Update()


            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills ListBox1GuessWords from autocompleteDictionaryDatabase with every word that starts
    ''' with the given text, ignoring case, with no case-sensitive filter. As in
    ''' ListboxWordPrediction, an empty argument leaves the box bound to its old list.
    ''' </summary>
    Sub ListboxWordGuess(ByVal words As String)
        Try
            Dim masked_item As String = words
            ListboxWordGuessArrayList = New ArrayList

            If (masked_item.Length > 0) Then
                Dim db_query1 = From item As DivDictionary In autocompleteDictionaryDatabase _
                                Where item.getdivWord.StartsWith(masked_item, StringComparison.CurrentCultureIgnoreCase) _
                                Select item

                For Each item As DivDictionary In db_query1


                    ListboxWordGuessArrayList.Add(item.getdivWord)

                Next

                ListBox1GuessWords.BeginUpdate()
                ListBox1GuessWords.DataSource = ListboxWordGuessArrayList
                ListBox1GuessWords.SelectedIndex = ListBox1GuessWords.FindString(masked_item)

                ListBox1GuessWords.EndUpdate()
                ListBox1GuessWords.Update()


            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
