Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Documents
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Windows.Media.Imaging
Imports System.Windows.Xps
Imports System.Windows.Xps.Packaging

''' <summary>
''' XPS viewer of a "wpf" tab. DocumentViewer1 shows the document; the members below serve Form1's
''' XPS toolbar, export menu, bookmarks and reading aloud. Page numbers are 1-based, except the
''' page index of the exports, which is 0-based.
''' </summary>
Public Class WpfUserControl
    Public Event TextSelected(ByVal text As String)
    Public Event PageViewNo(ByVal pageid As String, ByVal totalno As String)
    Public Event XpsDocPath(ByVal path As String)

    Private xpsDoc As XpsDocument
    Private documentpath As String = ""
    Private rotateangle As Integer = 0
    ''' <summary>
    ''' 0-based page that continued page reading hands out next; -1 starts at the page in view.
    ''' </summary>
    Private readpageindex As Integer = -1

    Sub New()
        Me.InitializeComponent()
        ' DocumentViewer has no page event: a change of its MasterPageNumber is the page turn.
        System.ComponentModel.DependencyPropertyDescriptor.FromProperty(Primitives.DocumentViewerBase.MasterPageNumberProperty, GetType(DocumentViewer)).AddValueChanged(DocumentViewer1, AddressOf MasterPageChanged)
    End Sub

    Private Sub MasterPageChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent PageViewNo(CStr(DocumentViewer1.MasterPageNumber), CStr(DocumentViewer1.PageCount))
    End Sub

    ''' <summary>
    ''' Shows the document and records it in the start page's XPS library:
    ''' StartupPath\xps\&lt;name&gt;\ holds toc.txt (file=, description=) and screeshot.png, the
    ''' files xpsLibraryButtonUserControl1 reads.
    ''' </summary>
    Public Sub OpenDocument(ByVal path As String)
        Try
            If xpsDoc IsNot Nothing Then xpsDoc.Close()
            xpsDoc = New XpsDocument(path, FileAccess.Read)
            DocumentViewer1.Document = xpsDoc.GetFixedDocumentSequence()
            documentpath = path
            rotateangle = 0

            Dim folder As String = System.Windows.Forms.Application.StartupPath & "\xps\" & getXPSfilename
            Directory.CreateDirectory(folder)
            Dim description As String = xpsDoc.CoreDocumentProperties.Description & ""
            Dim writer As New StreamWriter(folder & "\toc.txt", False)
            writer.WriteLine("file=" & path)
            writer.WriteLine("description=" & description.Replace(vbCr, " ").Replace(vbLf, " "))
            writer.Close()
            ExportWPSpageToPicture(0, folder & "\screeshot.png")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Form1 attaches its handlers after OpenDocument returns, so the path is handed on once shown.
    ''' </summary>
    Private Sub WpfUserControl_Loaded(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles Me.Loaded
        If documentpath.Length > 0 Then RaiseEvent XpsDocPath(documentpath)
    End Sub

    Public ReadOnly Property getXPSfilename() As String
        Get
            Return Path.GetFileNameWithoutExtension(documentpath)
        End Get
    End Property

    Public ReadOnly Property getdocumentpath() As String
        Get
            Return documentpath
        End Get
    End Property

    Public ReadOnly Property GetWPSCurrentViewPageIDno() As Integer
        Get
            Return DocumentViewer1.MasterPageNumber
        End Get
    End Property

    Public ReadOnly Property GetWPStotalPageCount() As Integer
        Get
            Return DocumentViewer1.PageCount
        End Get
    End Property

    Public WriteOnly Property GotoPageNo() As Integer
        Set(ByVal value As Integer)
            DocumentViewer1.GoToPage(value)
        End Set
    End Property

    Public ReadOnly Property GetDocumentViewerFont() As String
        Get
            Return DocumentViewer1.FontFamily.Source
        End Get
    End Property

    Public ReadOnly Property GetContinuePageReading() As Boolean
        Get
            Return CheckBox1ContinueRead.IsChecked = True
        End Get
    End Property

    Private Sub CheckBox1ContinueRead_Changed(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles CheckBox1ContinueRead.Checked, CheckBox1ContinueRead.Unchecked
        readpageindex = -1
    End Sub

    ''' <summary>
    ''' The text to read: the selection, or while continued page reading is on the whole text of
    ''' the next page, which is then turned to. After the last page the continued reading ends.
    ''' </summary>
    Public Function GetXpsSelectText() As String
        Try
            If GetContinuePageReading Then
                Dim pages As List(Of FixedPage) = GetFixedPages()
                If readpageindex < 0 Then readpageindex = DocumentViewer1.MasterPageNumber - 1
                Dim pageindex As Integer = readpageindex
                DocumentViewer1.GoToPage(pageindex + 1)
                readpageindex = pageindex + 1
                If readpageindex >= pages.Count Then CheckBox1ContinueRead.IsChecked = False
                Return GetPageText(pages(pageindex))
            End If
            Return GetSelectionText()
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' DocumentViewer keeps its selection to itself; the Copy command puts it on the clipboard. A
    ''' single space goes there first, so an empty selection gives "" and not older clipboard text.
    ''' </summary>
    Private Function GetSelectionText() As String
        System.Windows.Clipboard.SetText(" ")
        ApplicationCommands.Copy.Execute(Nothing, DocumentViewer1)
        Return System.Windows.Clipboard.GetText().Replace(vbCrLf, " ").Trim
    End Function

    Private Sub DocumentViewer1_PreviewMouseUp(ByVal sender As Object, ByVal e As MouseButtonEventArgs) Handles DocumentViewer1.PreviewMouseUp
        Try
            Dim text As String = GetSelectionText()
            If text.Length > 0 Then RaiseEvent TextSelected(text)
        Catch ex As Exception
        End Try
    End Sub

    Private Function GetFixedPages() As List(Of FixedPage)
        Dim pages As New List(Of FixedPage)
        Dim sequence As FixedDocumentSequence = DocumentViewer1.Document
        For Each reference As DocumentReference In sequence.References
            For Each content As PageContent In reference.GetDocument(False).Pages
                pages.Add(content.GetPageRoot(False))
            Next
        Next
        Return pages
    End Function

    Private Function GetPageText(ByVal page As FixedPage) As String
        Dim text As New System.Text.StringBuilder
        AddGlyphsText(page.Children, text)
        Return text.ToString.Trim
    End Function

    Private Sub AddGlyphsText(ByVal children As UIElementCollection, ByVal text As System.Text.StringBuilder)
        For Each element As UIElement In children
            If TypeOf element Is Glyphs Then
                text.Append(CType(element, Glyphs).UnicodeString).Append(" ")
            ElseIf TypeOf element Is Panel Then
                AddGlyphsText(CType(element, Panel).Children, text)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The viewer lays its pages out once; handing it the document again shows changed pages.
    ''' </summary>
    Private Sub RefreshDocument()
        Dim document As IDocumentPaginatorSource = DocumentViewer1.Document
        DocumentViewer1.Document = Nothing
        DocumentViewer1.Document = document
    End Sub

    Public Sub ExportWPSpageToPicture(ByVal index As Integer, ByVal path As String)
        Dim page As DocumentPage = DocumentViewer1.Document.DocumentPaginator.GetPage(index)
        Dim bitmap As New RenderTargetBitmap(CInt(page.Size.Width), CInt(page.Size.Height), 96, 96, PixelFormats.Pbgra32)
        bitmap.Render(page.Visual)
        Dim encoder As New PngBitmapEncoder
        encoder.Frames.Add(BitmapFrame.Create(bitmap))
        Using stream As New FileStream(path, FileMode.Create)
            encoder.Save(stream)
        End Using
    End Sub

    Public Sub ExportWPSpageToXPSdoc(ByVal index As Integer, ByVal path As String)
        Dim page As DocumentPage = DocumentViewer1.Document.DocumentPaginator.GetPage(index)
        If File.Exists(path) Then File.Delete(path)
        Dim target As New XpsDocument(path, FileAccess.ReadWrite)
        XpsDocument.CreateXpsDocumentWriter(target).Write(page.Visual)
        target.Close()
    End Sub

    ''' <summary>
    ''' Joins the pages of every .xps in srcFolder, in name order, into outFolder\&lt;folder name&gt;.xps.
    ''' </summary>
    Public Sub RollupAllXpsDocIntoOne(ByVal srcFolder As String, ByVal outFolder As String)
        Dim files() As String = Directory.GetFiles(srcFolder, "*.xps")
        Array.Sort(files)
        Dim outpath As String = outFolder & "\" & Path.GetFileName(srcFolder) & ".xps"
        If File.Exists(outpath) Then File.Delete(outpath)
        Dim target As New XpsDocument(outpath, FileAccess.ReadWrite)
        Dim collator As System.Windows.Documents.Serialization.SerializerWriterCollator = XpsDocument.CreateXpsDocumentWriter(target).CreateVisualsCollator()
        collator.BeginBatchWrite()
        For Each source As String In files
            Dim sourcedoc As New XpsDocument(source, FileAccess.Read)
            Dim paginator As DocumentPaginator = sourcedoc.GetFixedDocumentSequence().DocumentPaginator
            For i As Integer = 0 To paginator.PageCount - 1
                collator.Write(paginator.GetPage(i).Visual)
            Next
            sourcedoc.Close()
        Next
        collator.EndBatchWrite()
        target.Close()
    End Sub

    ''' <summary>
    ''' Writes the document as it now stands, watermark and page size included.
    ''' </summary>
    Public Sub SaveCurrentXPSdoc(ByVal path As String)
        If File.Exists(path) Then File.Delete(path)
        Dim target As New XpsDocument(path, FileAccess.ReadWrite)
        XpsDocument.CreateXpsDocumentWriter(target).Write(CType(DocumentViewer1.Document, FixedDocumentSequence))
        target.Close()
    End Sub

    ''' <summary>
    ''' Turns every page by angle (a quarter turn or more) about its corner and moves it back onto
    ''' the page, whose width and height swap when it lies on its side.
    ''' </summary>
    Public Sub RotateXpsDoc(ByVal angle As Integer)
        Dim wasside As Boolean = (rotateangle Mod 180) <> 0
        rotateangle = (rotateangle + angle) Mod 360
        For Each page As FixedPage In GetFixedPages()
            Dim w As Double = If(wasside, page.Height, page.Width)
            Dim h As Double = If(wasside, page.Width, page.Height)
            Dim turn As New TransformGroup
            turn.Children.Add(New RotateTransform(rotateangle))
            Select Case rotateangle
                Case 90 : turn.Children.Add(New TranslateTransform(h, 0))
                Case 180 : turn.Children.Add(New TranslateTransform(w, h))
                Case 270 : turn.Children.Add(New TranslateTransform(0, w))
            End Select
            page.RenderTransform = turn
            page.Width = If(rotateangle Mod 180 = 0, w, h)
            page.Height = If(rotateangle Mod 180 = 0, h, w)
        Next
        RefreshDocument()
    End Sub

    ''' <summary>
    ''' Page size of the first page in points (1/72 inch), the unit of ChangeXPSpaperSizeDialog1;
    ''' WPF measures in 1/96 inch.
    ''' </summary>
    Public ReadOnly Property getdocumentHeight() As Integer
        Get
            Return CInt(GetFixedPages()(0).Height * 72 / 96)
        End Get
    End Property

    Public ReadOnly Property getdocumentWidth() As Integer
        Get
            Return CInt(GetFixedPages()(0).Width * 72 / 96)
        End Get
    End Property

    ''' <summary>
    ''' Sets every page to width x height points.
    ''' </summary>
    Public Sub ChangeXpspapersize(ByVal width As Integer, ByVal height As Integer)
        For Each page As FixedPage In GetFixedPages()
            page.Width = width * 96 / 72
            page.Height = height * 96 / 72
        Next
        RefreshDocument()
    End Sub

    ''' <summary>
    ''' Lays the text diagonally across every page in a see-through brush of the colour.
    ''' </summary>
    Public Sub CreateWpsWatermark(ByVal color As System.Drawing.Color, ByVal text As String)
        Dim brush As New SolidColorBrush(System.Windows.Media.Color.FromArgb(96, color.R, color.G, color.B))
        brush.Freeze()
        For Each page As FixedPage In GetFixedPages()
            Dim mark As New TextBlock
            mark.Text = text
            mark.Foreground = brush
            mark.FontSize = page.Width / 8
            mark.RenderTransform = New RotateTransform(-45)
            FixedPage.SetLeft(mark, page.Width / 6)
            FixedPage.SetTop(mark, page.Height * 2 / 3)
            page.Children.Add(mark)
        Next
        RefreshDocument()
    End Sub
End Class
