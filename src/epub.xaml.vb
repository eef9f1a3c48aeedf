Imports System.IO
Imports System.Net
Imports System.Xml.Linq
Imports Ionic.Zip

''' <summary>
''' Chapter list of an ePub tab, hosted by ePubPageViewerUserControl. openEpubdocument unpacks the
''' book into the epub library, lists one ePubPageUserControl1 per page of its spine and hands the
''' page list to Form1 (Addepubpagearray, setepubtotalpage), from where the viewer takes it; the
''' viewer shows the page that is chosen here.
''' </summary>
Public Class epub
    Public Event OpenUrlePub(ByVal path As String, ByVal pageid As String, ByVal totalpage As String)
    Public Event showdescription(ByVal text As String)
    Public Event epubfolderpath(ByVal folder As String)
    Public Event epubpagemousein(ByVal title As String, ByVal src As String)
    Public Event epubpagemouseout(ByVal title As String)
    Public Event epubtitle(ByVal title As String)

    Private bookfolder As String = ""
    Private booktitle As String = ""
    Private descriptionpage As String = ""
    ''' <summary>
    ''' Index of the last page: the viewer shows it plus one as the page total.
    ''' </summary>
    Private lastpageindex As Integer = -1
    Private handedon As Boolean = False

    ''' <summary>
    ''' path is a .epub file, unpacked to StartupPath\epub\&lt;book&gt;\, or with useCache the folder
    ''' of a book unpacked before. META-INF\container.xml names the OPF, whose spine gives the
    ''' pages in reading order and whose NCX, where there is one, gives their titles.
    ''' </summary>
    Public Sub openEpubdocument(ByVal path As String, ByVal useCache As Boolean)
        Try
            bookfolder = path
            If Not useCache Then
                bookfolder = System.Windows.Forms.Application.StartupPath & "\epub\" & IO.Path.GetFileNameWithoutExtension(path)
                Using zip As ZipFile = ZipFile.Read(path)
                    zip.ExtractAll(bookfolder, ExtractExistingFileAction.OverwriteSilently)
                End Using
            End If

            Dim container As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:container"
            Dim opf As XNamespace = "http://www.idpf.org/2007/opf"
            Dim dc As XNamespace = "http://purl.org/dc/elements/1.1/"
            Dim ncx As XNamespace = "http://www.daisy.org/z3986/2005/ncx/"
            Dim opfpath As String = XElement.Load(bookfolder & "\META-INF\container.xml").Descendants(container + "rootfile").First.Attribute("full-path").Value
            opfpath = bookfolder & "\" & opfpath.Replace("/", "\")
            Dim package As XElement = XElement.Load(opfpath)

            ' Manifest hrefs are relative to the OPF's folder and URL-encoded.
            Dim files As New Dictionary(Of String, String)
            For Each item As XElement In package.Descendants(opf + "item")
                files(item.Attribute("id").Value) = IO.Path.GetFullPath(IO.Path.GetDirectoryName(opfpath) & "\" & Uri.UnescapeDataString(item.Attribute("href").Value).Replace("/", "\"))
            Next

            Dim spine As XElement = package.Element(opf + "spine")
            Dim titles As New Dictionary(Of String, String)
            If spine.Attribute("toc") IsNot Nothing AndAlso files.ContainsKey(spine.Attribute("toc").Value) Then
                Dim ncxpath As String = files(spine.Attribute("toc").Value)
                For Each nav As XElement In XElement.Load(ncxpath).Descendants(ncx + "navPoint")
                    Dim src As String = Uri.UnescapeDataString(nav.Element(ncx + "content").Attribute("src").Value.Split("#"c)(0))
                    src = IO.Path.GetFullPath(IO.Path.GetDirectoryName(ncxpath) & "\" & src.Replace("/", "\"))
                    If Not titles.ContainsKey(src) Then titles(src) = nav.Element(ncx + "navLabel").Value.Trim
                Next
            End If

            Dim itemrefs As List(Of XElement) = spine.Elements(opf + "itemref").ToList
            lastpageindex = itemrefs.Count - 1
            StackPanel1.Children.Clear()
            For i As Integer = 0 To lastpageindex
                Dim src As String = files(itemrefs(i).Attribute("idref").Value)
                Form1.Addepubpagearray(src)
                Dim page As New ePubPageUserControl1
                page.SetPageGTitle = CStr(i + 1)
                page.SetPageTitle = If(titles.ContainsKey(src), titles(src), IO.Path.GetFileNameWithoutExtension(src))
                page.SetPageSrc = src
                AddHandler page.GotoPage, AddressOf GotoPage
                AddHandler page.epubpagemousein, AddressOf PageMouseIn
                AddHandler page.epubpagemouseout, AddressOf PageMouseOut
                StackPanel1.Children.Add(page)
            Next
            Form1.setepubtotalpage = lastpageindex

            ' The first view of the book: its title, authors and description.
            Dim metadata As XElement = package.Element(opf + "metadata")
            booktitle = String.Join(" ", metadata.Elements(dc + "title").Select(Function(x) x.Value))
            Dim authors As String = String.Join(", ", metadata.Elements(dc + "creator").Select(Function(x) x.Value))
            Dim description As String = String.Join(" ", metadata.Elements(dc + "description").Select(Function(x) x.Value))
            descriptionpage = bookfolder & "\description.htm"
            File.WriteAllText(descriptionpage, "<html><head><meta charset=""utf-8""><title>" & WebUtility.HtmlEncode(booktitle) & "</title></head><body><h2>" & WebUtility.HtmlEncode(booktitle) & "</h2><p><i>" & WebUtility.HtmlEncode(authors) & "</i></p><p>" & WebUtility.HtmlEncode(description) & "</p></body></html>")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The viewer attaches its handlers after openEpubdocument returns, so the folder, the title and
    ''' the description are handed on once the list is shown.
    ''' </summary>
    Private Sub epub_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        If handedon Or descriptionpage.Length = 0 Then Exit Sub
        handedon = True
        RaiseEvent epubfolderpath(bookfolder)
        RaiseEvent epubtitle(booktitle)
        RaiseEvent showdescription(descriptionpage)
    End Sub

    ''' <summary>
    ''' pageis is the 1-based page number of the entry. Every other entry turns navy, the chosen
    ''' one stays red.
    ''' </summary>
    Private Sub GotoPage(ByVal src As String, ByVal pageis As String)
        For Each page As ePubPageUserControl1 In StackPanel1.Children
            page.SetPageTextBgColor = pageis
        Next
        RaiseEvent OpenUrlePub(src, pageis, CStr(lastpageindex))
    End Sub

    Private Sub PageMouseIn(ByVal texts As String, ByVal src As String)
        RaiseEvent epubpagemousein(texts, src)
    End Sub

    Private Sub PageMouseOut(ByVal texts As String)
        RaiseEvent epubpagemouseout(texts)
    End Sub
End Class
