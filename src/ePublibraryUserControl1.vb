' Shows one unpacked ePub book as a library tile. openEpubdocument reads META-INF\container.xml to
' find the package file and passes each metadata child to MetadataData, which fills the dc fields,
' the labels and the detail list. It also stores the manifest items, so getEpubCover can pick a
' cover image for LoadImageCover. On Load the tile finds the program folder, collapses to its
' narrow size and raises ePubCategory with whatever metadata has been read so far. Clicking the
' cover or title opens a details dialog that can open the book in a tab or delete its folder;
' deletion raises DeleteEpub and disposes the tile, whose Disposed handler frees the cover bitmap
' and its temp copy.
Imports System.IO
Imports System.Xml.Linq
Imports System.Diagnostics

Public Class ePubLibraryUserControl1
    Private ExePath As String = ""
    ''' <summary>
    ''' Holds boxed DivEpubItems, one per manifest item; openEpubdocument rebuilds it on each call
    ''' and getEpubCover reads it.
    ''' </summary>
    Private DivEpubItemsArray As ArrayList
    ''' <summary>
    ''' Package file path as written in container.xml, relative to the book folder; its slashes are
    ''' turned into backslashes after reading.
    ''' </summary>
    Private full_opf_file_path As String = ""
    ''' <summary>
    ''' One manifest entry: its id, its href (relative to the package file's folder) and its media
    ''' type.
    ''' </summary>
    Protected Structure DivEpubItems
        Private divid As String
        Private divValue As String
        Private divmediaType As String
        Public Sub New(ByVal id As String, ByVal value As String, ByVal mediaType As String)
            divid = id
            divValue = value
            divmediaType = mediaType
        End Sub
        Public ReadOnly Property getdivid() As String
            Get
                Return divid
            End Get
        End Property
        Public ReadOnly Property getdivhref() As String
            Get
                Return divValue
            End Get
        End Property
        Public ReadOnly Property getdivmediaType() As String
            Get
                Return divmediaType
            End Get
        End Property
    End Structure
    ''' <summary>
    ''' Raised after the book folder has been deleted and before the tile disposes itself.
    ''' </summary>
    Public Event DeleteEpub()
    ''' <summary>
    ''' Carries the trimmed subject, the book folder and other dc values, and is raised from
    ''' UpdateCategory.
    ''' </summary>
    Public Event ePubCategory(ByVal SubjectID As String, ByVal ePubPath As String, ByVal creator As String, ByVal publisher As String, ByVal contributor As String, ByVal dcidentifier As String, ByVal dcsource As String, ByVal dcrelation As String, ByVal dccoverage As String)

    ''' <summary>
    ''' Path of the temp copy of the cover image; it stays empty when the default cover is shown,
    ''' and both the dialog and the Disposed handler read it.
    ''' </summary>
    Private screenshottmp As String = ""
    Private EpubLibraryPath As String = ""
    ''' <summary>
    ''' Root folder of the unpacked book, set by openEpubdocument and used to open, show and delete
    ''' the book.
    ''' </summary>
    Private tmpPath As String = ""
    Public WriteOnly Property SetEpubLibraryPath As String
        Set(ByVal ePublibrarypath As String)
            EpubLibraryPath = ePublibrarypath
        End Set
    End Property
    ''' <summary>
    ''' Folder holding the package file; manifest hrefs are resolved against it.
    ''' </summary>
    Private PathToEpubContainer As String = ""
    Private dctitle As String = ""
    Private dccreator As String = ""
    Private dcsubject As String = ""
    Private dcdescription As String = ""
    Private dcpublisher As String = ""
    Private dccontributor As String = ""
    Private dcdate As String = ""
    Private dctype As String = ""
    Private dcformat As String = ""
    Private dcidentifier As String = ""
    Private dcsource As String = ""
    Private dclanguage As String = ""
    Private dcrelation As String = ""
    Private dccoverage As String = ""
    Private dcrights As String = ""

    ''' <summary>
    ''' The category event reports this book only if openEpubdocument has already set tmpPath and
    ''' the dc fields; otherwise every value goes out empty. 135 is the collapsed tile width used by
    ''' the toggle below.
    ''' </summary>
    Private Sub ePubLibraryUserControl1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetApplicationStartup()
        Me.Width = 135
        SplitContainer1.Panel2Collapsed = True
        UpdateCategory(tmpPath)
    End Sub
    Public Sub GetApplicationStartup()
        'Get application startup path
        ExePath = Process.GetCurrentProcess.MainModule.FileName
        ExePath = Path.GetDirectoryName(ExePath)
    End Sub

    Sub LoadImageCover(Optional ByVal imagepath As String = "")
        Try

            ' Relies on ExePath having been filled by GetApplicationStartup before this runs.
            Dim DefaultCover As String = ExePath & "\ico\epub_button_1.png"

            If File.Exists(imagepath) Then
                ' The Bitmap is built from a temp copy so the image file inside the book folder is
                ' not held open and the folder can still be deleted. GetTempFileName creates
                ' "tmpXXXX.tmp", and the appended extension gives a new name such as
                ' "tmpXXXX.tmp.jpg", so Copy does not collide with it. The empty "tmpXXXX.tmp" is
                ' removed at once, and the copy when the tile is disposed.
                Dim tmpfile As String = Path.GetTempFileName()
                screenshottmp = tmpfile & System.IO.Path.GetExtension(imagepath)
                System.IO.File.Copy(imagepath, screenshottmp)
                File.Delete(tmpfile)

                ' The second argument makes the Bitmap apply the file's embedded color management.
                SplitContainer2.Panel1.BackgroundImage = New Bitmap(screenshottmp, True)
            Else

                ' Any failure here, such as a missing default icon, is swallowed and leaves the
                ' panel without an image.
                SplitContainer2.Panel1.BackgroundImage = New Bitmap(DefaultCover)

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Expects the folder of an already unpacked ePub; any failure reading container.xml or the
    ''' package file ends the whole method silently, leaving the fields as far as they got.
    ''' </summary>
    Sub openEpubdocument(Optional ByVal epublibrary As String = "")
        Try
            Dim rootfile As XName, TagName As XName
            Dim rootfileLibrary As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:container"
            rootfile = rootfileLibrary.GetName("rootfile")
            Dim docOPFLibrary As XNamespace = "http://www.idpf.org/2007/opf"
            TagName = docOPFLibrary.GetName("metadata")
            Dim ItemName As XName = docOPFLibrary.GetName("item")
            tmpPath = epublibrary
            DivEpubItemsArray = New ArrayList
            Dim doc As XElement
            Using reader As New StreamReader(File.OpenRead(tmpPath & "\META-INF\container.xml"))
                doc = XElement.Load(reader)
            End Using

            ' If container.xml lists several rootfile elements, the loop keeps only the last
            ' full-path.
            Dim rootfilePaths = From rootfileElement In doc.Descendants(rootfile) Select New With {.fullpath = rootfileElement.Attribute("full-path").Value}
            For Each entry In rootfilePaths
                full_opf_file_path = entry.fullpath
            Next

            full_opf_file_path = full_opf_file_path.Replace("/", "\")
            ' For example, full-path "OEBPS/content.opf" becomes "OEBPS\content.opf", and the
            ' container folder becomes the book folder plus "\OEBPS".
            PathToEpubContainer = Path.GetDirectoryName(tmpPath & "\" & full_opf_file_path)

            Dim doc1 As XElement
            Using reader As New StreamReader(File.OpenRead(tmpPath & "\" & full_opf_file_path))
                doc1 = XElement.Load(reader)
            End Using

            ' Only direct metadata children of the package root are read; each child's
            ' Name.ToString includes its namespace in braces, and MetadataData matches that string
            ' by substring.
            Dim metadatalist = From opfPage In doc1.Elements(TagName) Select opfPage
            For Each metadata In metadatalist

                Dim detailslist = From opfPage In metadata.Elements Select opfPage
                For Each details In detailslist
                    MetadataData(details.Name.ToString, details.Value.ToString)
                Next

            Next

            'Create items array list

            Dim itemlist = From opfPage In doc1.Descendants(ItemName) Select opfPage
            ' Every opf item element anywhere in the package is stored; an item lacking id, href
            ' or media-type throws, which ends the method before the cover step.
            For Each manifestItem In itemlist

                Dim GetDivEpubItemsValues = New DivEpubItems(manifestItem.Attribute("id").Value, manifestItem.Attribute("href").Value, manifestItem.Attribute("media-type").Value)
                DivEpubItemsArray.Add(GetDivEpubItemsValues)


            Next


            Try
                ' Looks for an image item whose id contains "cover", then resolves its href under
                ' the package folder.
                Dim imageCover As String = getEpubCover("cover")
                Dim imageCover1 As String = imageCover
                If imageCover.Trim.Length > 0 Then
                    imageCover1 = check_valid_path(PathToEpubContainer, imageCover1).Trim
                    If imageCover1.Length > 0 Then
                    End If
                    If IO.File.Exists(imageCover1) Then
                        LoadImageCover(imageCover1)
                        Exit Sub
                    End If
                Else
                    ' getEpubCover returns an empty href when nothing matches, so this branch
                    ' shows the default icon.
                    LoadImageCover("") 'load default image
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' The spath argument is trimmed and sent as the book path; every metadata value is trimmed
    ''' too, so unset fields go out as empty strings.
    ''' </summary>
    Sub UpdateCategory(ByVal spath As String)
        RaiseEvent ePubCategory(dcsubject.Trim, spath.Trim, dccreator.Trim, dcpublisher.Trim, dccontributor.Trim, dcidentifier.Trim, dcsource.Trim, dcrelation.Trim, dccoverage.Trim)

        Try
        Catch ex As Exception

        End Try
    End Sub
    Function getEpubCover(ByVal id As String) As String
        getEpubCover = ""
        Try
            ' The ArrayList holds boxed structures, so Cast(Of Object) followed by CType unboxes
            ' each one before filtering by id and media type substrings.
            Dim imagepath = From div In DivEpubItemsArray.Cast(Of Object).Select(Function(item) CType(item, DivEpubItems))
                   Where div.getdivid.ToString.Contains(id) And div.getdivmediaType.ToString.Contains("image")
                   Select div

            ' With no match, FirstOrDefault yields a default structure whose href is Nothing, so
            ' ToString throws and the catch leaves the result empty.
            getEpubCover = imagepath.FirstOrDefault.getdivhref.ToString

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Matching is by substring of the lowercased qualified name, so an element whose name contains
    ''' several keywords updates each matching field. A repeated element overwrites the field but
    ''' adds another detail row each time.
    ''' </summary>
    Sub MetadataData(ByVal PublicationID As String, ByVal PublicationValue As String)
        Try
            PublicationID = PublicationID.ToLower
            If PublicationID.IndexOf("title", 0) <> -1 Then
                dctitle = PublicationValue
                If dctitle.Length > 0 Then
                    ' Tabs are stripped for display only; dctitle keeps them, and the dialog
                    ' receives them.
                    Label1title.Text = dctitle.Replace(vbTab, "")
                    TextBox1Title2.Text = dctitle.Replace(vbTab, "")
                    ToolTip1.SetToolTip(TextBox1Title2, dctitle.Replace(vbTab, ""))
                Else
                    Label1title.Text = "unknow title"
                End If
                AddMoreDetail("title", dctitle)
            End If

            If PublicationID.IndexOf("creator", 0) <> -1 Then

                dccreator = PublicationValue

                If dccreator.Length > 0 Then
                    epubauthor.Text = "by " + dccreator.Replace(vbTab, "")
                Else
                    epubauthor.Text = "unknow author"
                End If

                AddMoreDetail("creator", dccreator)

            End If
            If PublicationID.IndexOf("subject", 0) <> -1 Then
                dcsubject = PublicationValue
                AddMoreDetail("subject", dcsubject)
            End If
            If PublicationID.IndexOf("description", 0) <> -1 Then
                dcdescription = PublicationValue
                ' Over 300 characters, the description box gets a vertical scroll bar.
                If dcdescription.Length > 300 Then
                    TextBox1description.ScrollBars = ScrollBars.Vertical
                End If
                TextBox1description.Text = dcdescription
                AddMoreDetail("description", dcdescription)
            End If

            If PublicationID.IndexOf("publisher", 0) <> -1 Then
                dcpublisher = PublicationValue
                AddMoreDetail("publisher", dcpublisher)
            End If

            If PublicationID.IndexOf("contributor", 0) <> -1 Then
                dccontributor = PublicationValue
                AddMoreDetail("contributor", dccontributor)
            End If

            If PublicationID.IndexOf("date", 0) <> -1 Then
                dcdate = PublicationValue
                AddMoreDetail("date", dcdate)
            End If

            If PublicationID.IndexOf("type", 0) <> -1 Then
                dctype = PublicationValue
                AddMoreDetail("type", dctype)
            End If


            If PublicationID.IndexOf("format", 0) <> -1 Then
                dcformat = PublicationValue
                AddMoreDetail("format", dcformat)
            End If


            If PublicationID.IndexOf("identifier", 0) <> -1 Then
                dcidentifier = PublicationValue
                AddMoreDetail("identifier", dcidentifier)
            End If

            If PublicationID.IndexOf("source", 0) <> -1 Then
                dcsource = PublicationValue
                AddMoreDetail("source", dcsource)
            End If

            If PublicationID.IndexOf("language", 0) <> -1 Then
                dclanguage = PublicationValue
                AddMoreDetail("language", dclanguage)
            End If

            If PublicationID.IndexOf("relation", 0) <> -1 Then
                dcrelation = PublicationValue
                AddMoreDetail("relation", dcrelation)
            End If
            If PublicationID.IndexOf("coverage", 0) <> -1 Then
                dccoverage = PublicationValue
                AddMoreDetail("coverage", dccoverage)
            End If
            If PublicationID.IndexOf("rights", 0) <> -1 Then

                dcrights = PublicationValue
                AddMoreDetail("rights", dcrights)

            End If


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Joins src onto PathToEpubContainer; the temppath argument is not read, so the result depends
    ''' on the field set by openEpubdocument.
    ''' </summary>
    Function check_valid_path(ByVal temppath As String, ByVal src As String) As String
        'temppath = path contain file src
        'src = path to file src

        Dim valid_src_path As String = PathToEpubContainer & "\" & src
        Return valid_src_path

    End Function

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Dim answer As DialogResult
            ' The prompt shows the last segment of the book folder's path.
            answer = MsgBox("sure you want to remove this ePub eBook from library?" & vbNewLine & vbNewLine & System.IO.Path.GetFileName(tmpPath), MsgBoxStyle.YesNo, "ePub eBook library")
            If answer = Windows.Forms.DialogResult.Yes Then
                ' Deletes the whole book folder recursively before notifying listeners, so the
                ' event fires only once the files are gone; Dispose then removes the temp cover
                ' through the Disposed handler.
                IO.Directory.Delete(tmpPath, True)
                RaiseEvent DeleteEpub()

                Me.Dispose()
            End If
        Catch ex As Exception
            MsgBox("sorry, the ePub eBook could not be removed." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "ePub eBook library")
        End Try

    End Sub
    ''' <summary>
    ''' Each call creates a new group headed by gpname holding one item, so two calls with the same
    ''' name produce two groups with equal headers.
    ''' </summary>
    Sub AddMoreDetail(ByVal gpname As String, ByVal itemname As String)
        Try
            Dim gp As New ListViewGroup(gpname)
            ListView1.Groups.Add(gp)
            Dim itm As New ListViewItem(itemname)
            With itm
                .Group = gp
            End With
            ListView1.Items.Add(itm)
        Catch ex As Exception

        End Try

    End Sub




    Private Sub Panel1_click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A width of 476 means expanded; any other width counts as collapsed and expands. Both
        ' states keep a height of 185.
        If Me.Width = 476 Then
            Me.Width = 135
            Me.Height = 185
            SplitContainer1.Panel2Collapsed = True

        Else
            Me.Width = 476
            Me.Height = 185
            SplitContainer1.Panel2Collapsed = False
        End If

    End Sub

    ''' <summary>
    ''' Resets the tile to the collapsed 135 by 185 size with the details panel hidden.
    ''' </summary>
    Private Sub ePubLibraryUserControl1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            Me.Width = 135
            Me.Height = 185
            SplitContainer1.Panel2Collapsed = True
        Catch ex As Exception

        End Try

    End Sub


    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked

        ' Opens the book folder in a new ePub tab on the main form.
        Form1.createTabpage(Form1.TabPageCtrlRichWebPaf.epubpage, tmpPath, True)
    End Sub

    Private Sub TextBox1Title2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Form1.createTabpage(Form1.TabPageCtrlRichWebPaf.epubpage, tmpPath, True)
    End Sub

    Private Sub SplitContainer2_Panel1_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1Title2.Click, SplitContainer2.Panel1.Click
        ' Passes the stored title, author, description and temp cover path; the cover path is
        ' empty when the default icon is shown.
        Dim detailsDialog = New eBookDetailsDialog1
        detailsDialog.setBookType = "epub"
        detailsDialog.setTitle = dctitle
        detailsDialog.setBookImage = screenshottmp
        detailsDialog.setAuthor = dccreator
        detailsDialog.setDescription = dcdescription
        ' Abort from the dialog means delete, after the same confirmation as the link; OK means
        ' read, provided the folder still exists.
        Select Case detailsDialog.ShowDialog()
            Case DialogResult.Abort

                Dim answer As DialogResult
                answer = MsgBox("sure you want to remove this ePub eBook from library?" & vbNewLine & vbNewLine & System.IO.Path.GetFileName(tmpPath), MsgBoxStyle.YesNo, "ePub eBook library")
                If answer = Windows.Forms.DialogResult.Yes Then
                    Try
                        IO.Directory.Delete(tmpPath, True)
                        RaiseEvent DeleteEpub()


                        Me.Dispose()
                    Catch ex As Exception
                        MsgBox("sorry, the ePub eBook could not be removed." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "ePub eBook library")
                    End Try
                End If

            Case DialogResult.OK
                If IO.Directory.Exists(tmpPath) Then


                    Form1.createTabpage(Form1.TabPageCtrlRichWebPaf.epubpage, tmpPath, True)

                Else
                    MsgBox("sorry, the epub ebook is missing", MsgBoxStyle.Information)
                End If

        End Select
        ' Reached after every outcome, including a deletion that has already disposed the tile.
        detailsDialog.Dispose()

    End Sub

    Private Sub ePubLibraryUserControl1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The cover's temp copy is released with the tile.
        Try
            ' The Bitmap keeps its source file open, so it must be disposed before the temp copy
            ' can be deleted.
            If SplitContainer2.Panel1.BackgroundImage IsNot Nothing Then SplitContainer2.Panel1.BackgroundImage.Dispose()
            If screenshottmp.Length > 0 Then File.Delete(screenshottmp)
        Catch ex As Exception

        End Try
    End Sub
End Class
