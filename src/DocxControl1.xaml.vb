' Reads a Word .docx package and shows its body as a WPF FlowDocument in
' FlowDocumentScrollViewer1, then reports what the user selects with the mouse. openWordDocx scans
' the indented XML text of word/document.xml line by line, collecting run text and a picture
' relationship id for each paragraph. It resolves that id through document.xml.rels with
' GetPictureID and GetPictureName, then adds either an image block or a 20-point text paragraph.
' The two Test loaders instead walk w:p elements with LINQ to XML and take font and size from
' paragraph properties. Every loader replaces the viewer's document, closes the package in Finally
' and reports errors in a message box.
Imports System.Speech
Imports System.Xml
Imports System.IO
Imports System.IO.Packaging
Imports System.Printing
Imports System.Windows.Xps.Packaging
Imports System.Windows.Documents
Imports System.Windows.Controls

''' <summary>
''' User control that shows a .docx in a scroll viewer and raises TextSelected with the trimmed
''' mouse selection.
''' </summary>
Public Class docxControl1
    ''' <summary>
    ''' Raised only from RaiseTextSelected, always with trimmed text and never with an empty string.
    ''' </summary>
    Public Event TextSelected(ByVal text As String)

    ''' <summary>
    ''' Returns the decoded inner text of the last w:t element in txt, or "" when there is none or
    ''' the regex fails. The lazy (.|\n)*? stops at the first closing tag, so
    ''' "&lt;w:t&gt;a&lt;/w:t&gt;&lt;w:t&gt;b &amp;amp; c&lt;/w:t&gt;" matches twice and returns "b
    ''' &amp; c".
    ''' </summary>
    Function GetRegexTxt(ByVal txt As String) As String
        Dim result As String = ""
        Try
            ' Define the regular expression and find matches.
            Dim myRegex As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex("<w:t(\s[^>]*)?>(?<word>(.|\n)*?)</w:t>", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Compiled)
            Dim sourceStr As String = txt
            Dim mc As System.Text.RegularExpressions.MatchCollection = myRegex.Matches(sourceStr)

            Dim m As System.Text.RegularExpressions.Match
            Dim g As System.Text.RegularExpressions.GroupCollection
            ' Check all matches.
            For Each m In mc
                ' Get each group in match.
                g = m.Groups
                ' Each match overwrites result, so only the last one survives.
                result = System.Net.WebUtility.HtmlDecode(g("word").Value)
            Next m
        Catch ex As System.Exception
        End Try
        Return result
    End Function
    ''' <summary>
    ''' Finds embed="..." attributes, case-insensitively, and keeps the last match. The whole match
    ''' is taken and then stripped of the word, the equals sign and quotes, so r:embed="rId5" gives
    ''' rId5.
    ''' </summary>
    Function GetPictureID(ByVal txt As String) As String
        Dim result As String = ""
        Try
            ' Define the regular expression and find matches.
            Dim myRegex As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex("embed\s*=\s*""(\S+)""", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Compiled)
            Dim sourceStr As String = txt
            Dim mc As System.Text.RegularExpressions.MatchCollection = myRegex.Matches(sourceStr)

            Dim m As System.Text.RegularExpressions.Match
            Dim g As System.Text.RegularExpressions.GroupCollection
            ' Check all matches.
            For Each m In mc
                ' Get each group in match.
                g = m.Groups
                result = g(0).Value
            Next m
        Catch ex As System.Exception
        End Try
        Return result.Replace("embed", "").Replace("=", "").Replace("""", "")
    End Function
    ''' <summary>
    ''' Same pattern as GetPictureID for Target="...", so Target="media/image1.png" gives
    ''' media/image1.png, which openWordDocx then resolves under /word/.
    ''' </summary>
    Function GetPictureName(ByVal txt As String) As String
        Dim result As String = ""
        Try
            ' Define the regular expression and find matches.
            Dim myRegex As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex("Target\s*=\s*""(\S+)""", System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Compiled)
            Dim sourceStr As String = txt
            Dim mc As System.Text.RegularExpressions.MatchCollection = myRegex.Matches(sourceStr)

            Dim m As System.Text.RegularExpressions.Match
            Dim g As System.Text.RegularExpressions.GroupCollection
            ' Check all matches.
            For Each m In mc
                ' Get each group in match.
                g = m.Groups
                result = g(0).Value
            Next m
        Catch ex As System.Exception
        End Try
        Return result.Replace("Target", "").Replace("=", "").Replace("""", "")
    End Function
    Sub openWordDocx(ByVal filename As String)
        Dim myFlowDocument = New FlowDocument()
        Dim doc As XElement = Nothing
        Dim RelsURI As Uri
        Dim DocURI As Uri
        Dim docPart As PackagePart
        Dim oPackage As Package = Nothing
        Try
            ' Opened read-only; Finally closes the package whether or not parsing succeeds.
            oPackage = Package.Open(filename, FileMode.Open, FileAccess.Read)

            ' The relationships part is read only when a paragraph that holds a picture ends.
            RelsURI = New Uri("/word/_rels/document.xml.rels", UriKind.Relative)
            DocURI = New Uri("/word/document.xml", UriKind.Relative)
            docPart = oPackage.GetPart(DocURI)
            doc = XElement.Load(New StreamReader(docPart.GetStream))
            ' The StartsWith checks below depend on XElement.ToString putting each element on its
            ' own indented line, which Trim then removes.
            Dim str As String = doc.ToString

            Dim doc_s() As String = str.Split(vbLf)
            Dim tmptxt As String = ""
            Dim pictureID As String = ""
            For i = 0 To doc_s.Count - 1
                Dim tmp As String = doc_s(i).Trim
                ' Only a trimmed line that begins with exactly this prefix counts. A later picture
                ' in the same paragraph replaces an earlier id.
                If tmp.StartsWith("<a:blip r:embed=") Then
                    pictureID = GetPictureID(tmp)
                End If
                If tmp.StartsWith("<w:t") Then
                    Dim cIndex As Integer = tmp.IndexOf(">", 0)
                    ' Text after the first '>' is the run text with its closing tag removed and its
                    ' escapes decoded, e.g. <w:t xml:space="preserve">A &amp; B</w:t> gives "A & B".
                    ' Each run is added with a leading space, so runs "Hel" and "lo" become " Hel lo".
                    tmptxt = tmptxt & " " & System.Net.WebUtility.HtmlDecode(tmp.Substring(cIndex + 1, tmp.Length - cIndex - 1).Replace("</w:t>", ""))
                End If
                ' At a paragraph end the picture wins. When an id was seen, the paragraph's
                ' collected text is dropped and only the image is added.
                If tmp.StartsWith("</w:p>") Then
                    If pictureID.Length > 0 Then
                        Dim xfile As String = ""
                        Dim jpgPicUri As Uri
                        Dim imgPart As PackagePart
                        ' The rels part is loaded and parsed again for every paragraph that holds
                        ' a picture.
                        Dim p1 As XElement = XElement.Load(New StreamReader(oPackage.GetPart(RelsURI).GetStream))
                        Dim PictureDatas As String() = p1.ToString.Split(vbLf)
                        For j = 0 To PictureDatas.Count - 1
                            Dim PictureData As String = PictureDatas(j)
                            ' Matched with its quotes, so "rId1" does not find the line of "rId10".
                            If PictureData.IndexOf("""" & pictureID & """", 0) <> -1 Then
                                xfile = GetPictureName(PictureData)
                                Exit For
                            End If
                        Next
                        ' Relationship targets are relative to /word/, so media/image1.png becomes
                        ' /word/media/image1.png.
                        jpgPicUri = New Uri("/word/" & xfile, UriKind.Relative)
                        imgPart = oPackage.GetPart(jpgPicUri)

                        ' OnLoad decodes the whole image now, before Finally closes the package
                        ' that owns the stream.
                        Dim imgBmp = System.Windows.Media.Imaging.BitmapFrame.Create(imgPart.GetStream, Windows.Media.Imaging.BitmapCreateOptions.None, Windows.Media.Imaging.BitmapCacheOption.OnLoad)
                        Dim myImage = New System.Windows.Controls.Image
                        myImage.Source = imgBmp
                        myFlowDocument.Blocks.Add(New Windows.Documents.BlockUIContainer(myImage))
                    Else
                        ' A paragraph without pictures always becomes a single 20-point run. A
                        ' paragraph with no w:t lines gives an empty paragraph.
                        Dim tmpParagraph As New Windows.Documents.Paragraph
                        Dim textRun As New Windows.Documents.Run(tmptxt)
                        textRun.FontSize = 20
                        tmpParagraph.Inlines.Add(textRun)
                        myFlowDocument.Blocks.Add(tmpParagraph)
                    End If
                    ' Both buffers are cleared after each paragraph, so the next paragraph
                    ' starts empty.
                    tmptxt = ""
                    pictureID = ""
                End If
            Next
            ' The viewer gets the document only after the whole loop finishes. An exception leaves
            ' the previously shown document in place.
            FlowDocumentScrollViewer1.Document = myFlowDocument
        Catch ex As System.Exception
            ' Shows both the message and the stack trace.
            MsgBox(ex.Message & ex.StackTrace)
        Finally
            If oPackage IsNot Nothing Then oPackage.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the raw document XML in a message box first, then builds paragraphs the same way as
    ''' openWordDocxTest.
    ''' </summary>
    Sub openWordDocxTest2(ByVal filename As String)
        Dim myFlowDocument = New FlowDocument()
        Dim doc As XElement = Nothing
        Dim oPackage As Package = Nothing
        Try
            oPackage = Package.Open(filename, FileMode.Open, FileAccess.Read)

            Dim docUri As Uri = New Uri("/word/document.xml", UriKind.Relative)
            Dim docPart As PackagePart = oPackage.GetPart(docUri)
            doc = XElement.Load(New StreamReader(docPart.GetStream))

            MsgBox(doc.ToString)

            ' Element names in document.xml are namespace-qualified, so Descendants needs w + "p";
            ' a bare "p" would match nothing.
            Dim w As XNamespace = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
            Dim r As XNamespace = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
            Dim wp As XNamespace = "http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing"
            Dim main As XNamespace = "http://schemas.openxmlformats.org/drawingml/2006/main"
            Dim dp As XNamespace = "http://schemas.openxmlformats.org/drawingml/2006/picture"

            ' p.Value joins every descendant text node with no separators. Pictures therefore add
            ' no text and are not rendered here.
            Dim xx = From p In doc.Descendants(w + "p")

            For Each p In xx
                Dim PPR = From s In p.Descendants(w + "pPr")
                Dim drawings = p.Descendants(w + "drawing").Select(Function(pd) pd.NextNode).FirstOrDefault()
                ' Only rFonts inside pPr is read, so fonts set on individual runs outside pPr are
                ' ignored. FirstAttribute is whichever attribute comes first, e.g. w:ascii="Arial"
                ' gives Arial.
                Dim fonts = PPR.Descendants(w + "rFonts").Select(Function(f) f.FirstAttribute).FirstOrDefault()
                ' The w:val of w:sz is in half-points, e.g. 24 gives FontSize 12. A value that does
                ' not parse aborts the whole load.
                Dim sz = PPR.Descendants(w + "sz").Select(Function(s) s.FirstAttribute).FirstOrDefault()

                Dim tmpParagraph As New Windows.Documents.Paragraph
                Dim textRun As New Windows.Documents.Run(p.Value)
                If fonts IsNot Nothing Then
                    textRun.FontFamily = New System.Windows.Media.FontFamilyConverter().ConvertFrom(fonts.Value)
                End If

                If sz IsNot Nothing Then
                    textRun.FontSize = Double.Parse(sz.Value) / 2
                End If
                tmpParagraph.Inlines.Add(textRun)
                myFlowDocument.Blocks.Add(tmpParagraph)
            Next
            FlowDocumentScrollViewer1.Document = myFlowDocument
        Catch ex As System.Exception
            MsgBox(ex.Message)
        Finally
            If oPackage IsNot Nothing Then oPackage.Close()
        End Try
    End Sub
    ''' <summary>
    ''' LINQ to XML loader that builds one run per w:p from the paragraph's text, with optional font
    ''' and size from its pPr.
    ''' </summary>
    Sub openWordDocxTest(ByVal filename As String)
        Dim myFlowDocument = New FlowDocument()
        Dim doc As XElement = Nothing
        Dim oPackage As Package = Nothing
        Try
            oPackage = Package.Open(filename, FileMode.Open, FileAccess.Read)

            Dim docUri As Uri = New Uri("/word/document.xml", UriKind.Relative)
            Dim docPart As PackagePart = oPackage.GetPart(docUri)
            doc = XElement.Load(New StreamReader(docPart.GetStream))
            Dim w As XNamespace = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"

            Dim xx = From p In doc.Descendants(w + "p")

            For Each p In xx
                Dim PPR = From s In p.Descendants(w + "pPr")
                Dim fonts = PPR.Descendants(w + "rFonts").Select(Function(f) f.FirstAttribute).FirstOrDefault()
                ' The first attribute of w:sz is taken as the size, whatever its name.
                Dim sz = PPR.Descendants(w + "sz").Select(Function(s) s.FirstAttribute).FirstOrDefault()

                Dim tmpParagraph As New Windows.Documents.Paragraph
                Dim textRun As New Windows.Documents.Run(p.Value)
                If fonts IsNot Nothing Then
                    textRun.FontFamily = New System.Windows.Media.FontFamilyConverter().ConvertFrom(fonts.Value)
                End If

                If sz IsNot Nothing Then
                    ' Half-points are halved, so a w:val of 28 gives FontSize 14. A value that
                    ' does not parse sends control to Catch and no document is shown.
                    textRun.FontSize = Double.Parse(sz.Value) / 2
                End If
                tmpParagraph.Inlines.Add(textRun)
                myFlowDocument.Blocks.Add(tmpParagraph)
            Next
            FlowDocumentScrollViewer1.Document = myFlowDocument
        Catch ex As System.Exception
            MsgBox(ex.Message)
        Finally
            If oPackage IsNot Nothing Then oPackage.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every mouse button release over the viewer, including plain clicks. With no
    ''' selection nothing is raised, because the trimmed text is empty.
    ''' </summary>
    Private Sub FlowDocumentScrollViewer1_PreviewMouseUp(sender As Object, e As System.Windows.Input.MouseButtonEventArgs) Handles FlowDocumentScrollViewer1.PreviewMouseUp
        RaiseTextSelected()
    End Sub


    ''' <summary>
    ''' Reads the current selection on demand without raising TextSelected.
    ''' </summary>
    Public Function GetXpsSelectText() As String
        Return FlowDocumentScrollViewer1.Selection.Text.Trim
    End Function

    Private Sub RaiseTextSelected()
        Try
            Dim tpStart As TextPointer = FlowDocumentScrollViewer1.Selection.Start
            Dim tpEnd As TextPointer = FlowDocumentScrollViewer1.Selection.End
            ' Spans the same start and end as the selection, so tr.Text matches Selection.Text.
            Dim tr As New TextRange(tpStart, tpEnd)
            Dim str As String = tr.Text
            str = str.Trim
            If str.Length > 0 Then RaiseEvent TextSelected(str)
        Catch ex As System.Exception
            ' The Try also wraps RaiseEvent, so an exception thrown by a TextSelected handler ends
            ' up in this message box instead of propagating.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
