' Runs a start page with format buttons, a recent-files list and two library panels, one for ePub
' books and one for XPS books. Each panel holds one user control per folder under the executable's
' directory. docLoaded sets ExePath first, because every icon path, recent.log and both library
' folders are built from it. It then lists the ePub library, while the XPS library is listed only
' when its tab first gets focus. Each library control reports its metadata back through events
' whose handlers fill ePubCategories and XPSCategories, and the combo boxes and the search button
' query those lists with LINQ to clear and rebuild the panels. The flags isStartUpLoad,
' CompleteLoad, CompleteLoadxps and isxpssubjectloaded decide when a rebuild or a new entry is
' allowed.
Imports System.IO
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Controls
Imports System.Windows.Media.Imaging

Public Class StartPage

    ''' <summary>
    ''' Holds one ePub book's metadata as ePubCategory receives it, with every value already trimmed
    ''' there. Instances are only read back through the properties, by the combo filters and the
    ''' search button.
    ''' </summary>
    Protected Structure DivEpubItems
        Private divsubject As String
        Private divValue As String
        Private divcreator As String
        Private divpublisher As String
        Private divcontributor As String
        Private dividentifier As String
        Private divsource As String
        Private divrelation As String
        Private divcoverage As String

        Public Sub New(ByVal dcsubject As String, ByVal spath As String, ByVal dccreator As String, ByVal dcpublisher As String, ByVal dccontributor As String, ByVal dcidentifier As String, ByVal dcsource As String, ByVal dcrelation As String, ByVal dccoverage As String)
            divsubject = dcsubject
            ' divValue holds the spath argument, the book's folder path. The filters pass it back
            ' to CreateUpdateCtrl to rebuild that book's control.
            divValue = spath
            divcreator = dccreator
            divpublisher = dcpublisher
            divcontributor = dccontributor
            dividentifier = dcidentifier
            divsource = dcsource
            divrelation = dcrelation
            divcoverage = dccoverage
        End Sub
        Public ReadOnly Property getdivsubject() As String
            Get
                Return divsubject
            End Get
        End Property
        Public ReadOnly Property getdivValue() As String
            Get
                Return divValue
            End Get
        End Property
        Public ReadOnly Property getdivcreator() As String
            Get
                Return divcreator
            End Get
        End Property
        Public ReadOnly Property getdivpublisher() As String
            Get
                Return divpublisher
            End Get
        End Property
        Public ReadOnly Property getdivcontributor() As String
            Get
                Return divcontributor
            End Get
        End Property
        Public ReadOnly Property getdividentifier() As String
            Get
                Return dividentifier
            End Get
        End Property
        Public ReadOnly Property getdivsource() As String
            Get
                Return divsource
            End Get
        End Property
        Public ReadOnly Property getdivrelation() As String
            Get
                Return divrelation
            End Get
        End Property
        Public ReadOnly Property getdivcoverage() As String
            Get
                Return divcoverage
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' Pairs an XPS book's cache folder with its category. The fields are public, but the code here
    ''' reads them only through the two properties.
    ''' </summary>
    Public Structure DivXPSItems
        Public divpath As String
        Public divcategory As String

        Public Sub New(ByVal paths As String, ByVal categorys As String)
            divpath = paths
            divcategory = categorys
        End Sub


        Public ReadOnly Property getdivpath() As String
            Get
                Return Me.divpath
            End Get
        End Property
        Public ReadOnly Property getdivcategory() As String
            Get
                Return Me.divcategory
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' Folder of the running executable, with no trailing separator. It stays empty until
    ''' GetApplicationStartup runs, so every path built from it before that would be relative.
    ''' </summary>
    Dim ExePath As String = ""
    Dim ePubLibraryString As String = ""
    ''' <summary>
    ''' One DivEpubItems per book reported while the first ePub listing is running. Later listings
    ''' add nothing, because ePubCategory returns early once CompleteLoad is set.
    ''' </summary>
    Dim ePubCategories As ArrayList
    ''' <summary>
    ''' DivXPSItems entries kept at the same index as their paths in xpsCategoriesArray, so the two
    ''' lists must only be added to together.
    ''' </summary>
    Dim XPSCategories As ArrayList
    ''' <summary>
    ''' Stays True until docLoaded has listed the library. Until then, the ePub combo box handlers
    ''' leave the panel as ListAllePub builds it.
    ''' </summary>
    Dim isStartUpLoad As Boolean = True
    Dim dsxps As DataSet
    Dim dsxpstable As DataTable
    Dim dsxpsrow As DataRow
    ''' <summary>
    ''' File paths read from recent.log, without duplicates or blank lines, and only for files that
    ''' still exist.
    ''' </summary>
    Dim recentlist As New ArrayList
    ''' <summary>
    ''' Set only by BindAllxps. It lets the XPS "List All" selection rebuild the panel only after
    ''' the category list exists.
    ''' </summary>
    Dim isxpssubjectloaded As Boolean = False

    ''' <summary>
    ''' Becomes True at the end of the first ListAllxps, so TabItem2_GotFocus lists the XPS library
    ''' only once.
    ''' </summary>
    Dim CompleteLoadxps As Boolean = False
    Dim xpsLibraryString As String = ""
    ''' <summary>
    ''' Number of XPS controls after the last full listing. The "List All" handler compares the
    ''' panel's current count with it to tell whether a category filter has changed the panel.
    ''' </summary>
    Dim xpsbtncount As Integer = 0
    ''' <summary>
    ''' Set by ListAllePub. Once True, ePubCategory ignores every further report.
    ''' </summary>
    Dim CompleteLoad As Boolean = False

    ''' <summary>
    ''' Paths already recorded in XPSCategories, used for IndexOf lookups because searching the
    ''' structure list by path would need a query.
    ''' </summary>
    Dim xpsCategoriesArray As New ArrayList
    ''' <summary>
    ''' Subjects already added to ComboBox1Categories, so each subject appears in the combo once.
    ''' </summary>
    Dim CategoriesArray As New ArrayList
    ''' <summary>
    ''' Folder paths collected by the current filter or search before their controls are created.
    ''' Each handler replaces it with a new list.
    ''' </summary>
    Dim CategorySelectedItem As ArrayList

    ''' <summary>
    ''' Resolves the directory of the current process's main module. It must run before any method
    ''' that builds a path from ExePath.
    ''' </summary>
    Public Sub GetApplicationStartup()
        ExePath = System.Diagnostics.Process.GetCurrentProcess().MainModule.FileName
        ExePath = IO.Path.GetDirectoryName(ExePath)
    End Sub

    ''' <summary>
    ''' Decodes the title image from ExePath\ico at a width of 500 pixels, but the bitmap is not
    ''' assigned to any control.
    ''' </summary>
    Public Sub imgTitle()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\startuptitle.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
    End Sub

    ''' <summary>
    ''' The "down" and "up" methods for each of the six format images differ only in file name and
    ''' target. "down" loads the *_button_1.png resting image and "up" loads the *_button_2.png
    ''' hover image. Setting DecodePixelWidth between BeginInit and EndInit makes WPF decode the
    ''' file at 500 pixels wide.
    ''' </summary>
    Public Sub imgbutton1down()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\epub_button_1.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image1.Source = bitmap1
    End Sub

    Public Sub imgbutton1up()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\epub_button_2.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image1.Source = bitmap1
    End Sub

    Public Sub imgbutton2down()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\rtf_button_1.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image2.Source = bitmap1
    End Sub

    Public Sub imgbutton2up()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\rtf_button_2.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image2.Source = bitmap1
    End Sub

    Public Sub imgbutton3down()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\xps_button_1.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image3.Source = bitmap1
    End Sub

    Public Sub imgbutton3up()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\xps_button_2.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image3.Source = bitmap1
    End Sub

    Public Sub imgbutton4down()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\text_button_1.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image4.Source = bitmap1
    End Sub

    Public Sub imgbutton4up()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\text_button_2.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image4.Source = bitmap1
    End Sub

    Public Sub imgbutton5down()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\docx_button_1.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image5.Source = bitmap1
    End Sub

    Public Sub imgbutton5up()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\docx_button_2.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image5.Source = bitmap1
    End Sub

    Public Sub imgbutton6down()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\htm_button_1.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image6.Source = bitmap1
    End Sub

    Public Sub imgbutton6up()
        Dim img1 As New Image
        img1.Width = 500.0
        Dim bitmap1 As New BitmapImage()
        bitmap1.BeginInit()
        bitmap1.UriSource = New Uri(ExePath & "\ico\htm_button_2.png")
        bitmap1.DecodePixelWidth = 500
        bitmap1.EndInit()
        Image6.Source = bitmap1
    End Sub

    ''' <summary>
    ''' Fills the recent-files panel from ExePath\recent.log and trims the log to its last five
    ''' entries. The log is only rewritten when more than five valid entries remain.
    ''' </summary>
    Public Sub ReadLog()
        Dim filepath As String = ExePath & "\recent.log"
        Dim logfileContent As String
        If IO.File.Exists(filepath) Then
            Dim logfile As IO.StreamReader = IO.File.OpenText(filepath)
            Do While logfile.Peek >= 0
                logfileContent = logfile.ReadLine()
                ' Lines are trimmed before any check, so a line of spaces is skipped. This
                ' includes the single " " line written below when the log is rebuilt.
                logfileContent = logfileContent.Trim
                If logfileContent.Length > 0 Then
                    If Not recentlist.Contains(logfileContent) Then
                        If IO.File.Exists(logfileContent) Then
                            recentlist.Add(logfileContent)
                        End If
                    End If
                End If
            Loop
            logfile.Close()

            ' Walks the list from its end to its start, so the most recently appended path becomes
            ' the first control in the panel.
            If recentlist.Count > 0 Then
                Dim recentcount As Integer
                recentcount = recentlist.Count - 1
                Do Until recentcount < 0
                    CreateRecentCtrl(recentlist.Item(recentcount))
                    recentcount = recentcount - 1
                Loop
            End If

            ' Keeps only the newest five. With 8 valid entries, x runs from 3 to 7, and the new
            ' file holds a " " line followed by entries 3 through 7 in their original order.
            ' Missing or duplicate paths dropped during the read are also gone from the rewritten
            ' log.
            If recentlist.Count > 5 Then
                Dim x As Integer
                IO.File.Delete(filepath)
                If Not File.Exists(filepath) Then
                    Dim writelogfile As IO.StreamWriter = IO.File.CreateText(filepath)
                    writelogfile.WriteLine(" ")
                    writelogfile.Flush()
                    writelogfile.Close()
                End If
                Dim writelogfile1 As IO.StreamWriter = IO.File.AppendText(filepath)
                For x = recentlist.Count - 5 To recentlist.Count - 1
                    writelogfile1.WriteLine(recentlist.Item(x).Trim())
                Next
                writelogfile1.Flush()
                writelogfile1.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds one recent-file control to the panel, and only when the file still exists. The panel is
    ''' reached by casting recentfiles.Child to a Windows Forms FlowLayoutPanel.
    ''' </summary>
    Public Sub CreateRecentCtrl(ByVal spath As String)
        If File.Exists(spath) Then
            Dim RecentBtnCtrl As New StartPageRecentUserControl1
            RecentBtnCtrl.SetPath = spath
            Dim p1 As Forms.FlowLayoutPanel = recentfiles.Child
            p1.Controls.Add(RecentBtnCtrl)
        End If
    End Sub

    ''' <summary>
    ''' Startup sequence. The category lists must exist before ListAllePub, because its controls
    ''' report their metadata into ePubCategories. "List All" is added before the listing so that it
    ''' stays at index 0 ahead of every subject ePubCategory appends. BindAll then builds the author
    ''' combo from the collected entries. isStartUpLoad is cleared last, so selection events raised
    ''' during this load do not rebuild the ePub panel.
    ''' </summary>
    Public Sub docLoaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ePubCategories = New ArrayList
        XPSCategories = New ArrayList
        GetApplicationStartup()
        imgbutton1down()
        imgbutton2down()
        imgbutton3down()
        imgbutton4down()
        imgbutton5down()
        imgbutton6down()
        ReadLog()
        ComboBox1Categories.Items.Add("List All")
        ListAllePub()
        BindAll()
        isStartUpLoad = False

    End Sub

    ''' <summary>
    ''' Builds a one-table DataSet with two string columns, each of which rejects DBNull. NewRow
    ''' creates a row with the table's schema, but the row is not added to the table. Any exception
    ''' is discarded.
    ''' </summary>
    Public Sub createxpsdatatable()
        Try
            dsxps = New DataSet("dsxps")
            dsxpstable = New DataTable("dsxpstable")
            Dim dscolumn As DataColumn
            dscolumn = dsxpstable.Columns.Add("xpspath", System.Type.GetType("System.String"))
            dscolumn.AllowDBNull = False
            dscolumn = dsxpstable.Columns.Add("xpcategory", System.Type.GetType("System.String"))
            dscolumn.AllowDBNull = False

            dsxpsrow = dsxpstable.NewRow

        Catch ex As Exception

        End Try
    End Sub

    Public Sub setStartUp()
    End Sub

    ''' <summary>
    ''' Rebuilds the author combo from every entry in ePubCategories. It starts with "List All" and
    ''' adds each distinct trimmed creator once, showing an empty creator as "unknow". Authors
    ''' appear in the order their first book was reported.
    ''' </summary>
    Public Sub BindAll()
        Try
            Dim ePubProperty As IEnumerable(Of DivEpubItems) = From div As DivEpubItems In ePubCategories Select div
            Dim author As String = ""
            ComboBox1Authors.Items.Clear()
            Dim checkduplicate As New ArrayList
            checkduplicate.Add("List All")
            ComboBox1Authors.Items.Add("List All")
            For Each div As DivEpubItems In ePubProperty
                author = div.getdivcreator.Trim
                If author.Length() <= 0 Then
                    author = "unknow"
                End If
                ' checkduplicate mirrors the combo's items, so IndexOf can find duplicates without
                ' searching the combo. For example, creators "Ann", "", " Ann " and "" produce the
                ' items List All, Ann and unknow.
                If checkduplicate.IndexOf(author) = -1 Then
                    checkduplicate.Add(author)
                    ComboBox1Authors.Items.Add(author)
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the XPS category combo as "List All" followed by each distinct category, in the
    ''' order entries appear in XPSCategories. Categories are compared exactly, without trimming. It
    ''' is the only place that sets isxpssubjectloaded, and a failure here is shown in a message box
    ''' instead of being ignored.
    ''' </summary>
    Public Sub BindAllxps()
        Try
            Dim xpsProperty As IEnumerable(Of DivXPSItems) = From div As DivXPSItems In XPSCategories Select div
            ComboBox1xpscategory.Items.Clear()
            Dim checkduplicate As New ArrayList
            checkduplicate.Add("List All")
            ComboBox1xpscategory.Items.Add("List All")
            For Each div As DivXPSItems In xpsProperty
                If Not checkduplicate.Contains(div.getdivcategory) Then
                    checkduplicate.Add(div.getdivcategory)
                    ComboBox1xpscategory.Items.Add(div.getdivcategory)
                End If
            Next
            isxpssubjectloaded = True
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the XPS library by adding one button control per subdirectory of ExePath\xps, creating
    ''' that folder first if it is absent. Each control's xpsbuttondetails and xpssubjectchange
    ''' events are wired to the handlers that fill XPSCategories.
    ''' </summary>
    Public Sub ListAllxps()
        Try
            xpsLibraryString = ExePath & "\xps"
            If IO.Directory.Exists(xpsLibraryString) = False Then
                IO.Directory.CreateDirectory(xpsLibraryString)
            End If
            If IO.Directory.GetDirectories(xpsLibraryString).Count > 0 Then
                Dim dir As String
                For Each dir In IO.Directory.GetDirectories(xpsLibraryString)
                    If IO.Directory.Exists(dir) Then
                        Dim sb1 As New xpsLibraryButtonUserControl1
                        sb1.SetXpsCachePath = dir
                        AddHandler sb1.xpsbuttondetails, AddressOf xpsbtndetails
                        AddHandler sb1.xpssubjectchange, AddressOf xpsbtnnewsubject

                        Dim p1 As Forms.FlowLayoutPanel = cachexpsfiles.Child
                        p1.Controls.Add(sb1)
                    End If
                Next
                ' xpsbtncount and the header come from the controls now in the panel. With no
                ' subdirectories, this block is skipped and both keep their earlier values.
                xpsbtncount = cachexpsfiles.Child.Controls.Count
                XPSeBookCollection.Header = "XPS eBook Collection ( " & xpsbtncount & " ebooks )"
            End If

        Catch ex As Exception

        End Try
        ' Set outside the Try, so a failed listing still counts as loaded, and TabItem2_GotFocus will
        ' not retry it.
        CompleteLoadxps = True
    End Sub

    ''' <summary>
    ''' Lists the ePub library by creating one control per subdirectory of ExePath\epub and calling
    ''' openEpubdocument on each folder. The folder is created first if it is missing. The controls'
    ''' DeleteEpub and ePubCategory events update the header and the category data.
    ''' </summary>
    Public Sub ListAllePub()
        Try
            ePubLibraryString = ExePath & "\epub"
            If IO.Directory.Exists(ePubLibraryString) = False Then
                IO.Directory.CreateDirectory(ePubLibraryString)
            End If
            If IO.Directory.GetDirectories(ePubLibraryString).Count > 0 Then
                Dim dir As String
                For Each dir In IO.Directory.GetDirectories(ePubLibraryString)
                    If IO.Directory.Exists(dir) Then
                        Dim sb1 As New ePubLibraryUserControl1
                        sb1.openEpubdocument(dir)
                        AddHandler sb1.DeleteEpub, AddressOf getDeletedUpdate
                        AddHandler sb1.ePubCategory, AddressOf ePubCategory

                        Dim p1 As Forms.FlowLayoutPanel = cachefiles.Child
                        p1.Controls.Add(sb1)
                    End If
                Next
                ' The count in the header is the number of subdirectories on disk, not the number
                ' of controls actually added.
                gpePubLibrary.Header = "ePub Library ( " & IO.Directory.GetDirectories(ePubLibraryString).Count & " ebooks )"
            End If

        Catch ex As Exception

        End Try

        ' Set outside the Try like CompleteLoadxps, so even a failed listing stops ePubCategory
        ' from accepting later reports.
        CompleteLoad = True
    End Sub

    ''' <summary>
    ''' Handles an XPS subject change. The path's entry takes the new category (or is recorded
    ''' when the path is new), and the category is added to the combo whenever it is missing.
    ''' </summary>
    Public Sub xpsbtnnewsubject(ByVal paths As String, ByVal newsubject As String)
        Try
            Dim xpsitemproperties As New DivXPSItems(paths, newsubject)
            ' Both lists are only ever added to together, so a path's index is its entry's index.
            Dim i As Integer = xpsCategoriesArray.IndexOf(paths)
            ' A new path adds an entry. A known path replaces its entry in place, which keeps the
            ' two lists aligned by index.
            If i = -1 Then
                XPSCategories.Add(xpsitemproperties)
                xpsCategoriesArray.Add(paths)
            Else
                XPSCategories(i) = xpsitemproperties
            End If
            ' The new subject is added to the combo but not to any other list. BindAllxps rebuilds
            ' the combo from XPSCategories and keeps it, because the entry above now carries the
            ' new category.
            If ComboBox1xpscategory.Items.IndexOf(newsubject) = -1 Then
                ComboBox1xpscategory.Items.Add(newsubject)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when any XPS entry's category equals newsubject exactly, case included. It
    ''' returns False on no match or on any exception.
    ''' </summary>
    Public Function xpsdetailchecksubjectexist(ByVal newsubject As String) As Boolean
        Dim searchcategories As String = newsubject
        Dim found As Boolean = False
        Try
            Dim xpsProperty = From div As DivXPSItems In XPSCategories Where div.getdivcategory = searchcategories
            For Each div1 As DivXPSItems In xpsProperty
                If div1.getdivcategory.ToString = searchcategories Then
                    found = True
                End If
            Next
        Catch ex As Exception

        End Try
        Return found
    End Function

    ''' <summary>
    ''' Records an XPS book's path and category the first time the path is reported. Repeat reports,
    ''' such as those raised after a panel rebuild, are ignored, so an entry keeps its first
    ''' category unless xpsbtnnewsubject replaces it.
    ''' </summary>
    Public Sub xpsbtndetails(ByVal divpaths As String, ByVal divcategory As String)
        Try
            If xpsCategoriesArray.IndexOf(divpaths) = -1 Then
                Dim xpsitemproperties As New DivXPSItems(divpaths, divcategory)
                XPSCategories.Add(xpsitemproperties)
                xpsCategoriesArray.Add(divpaths)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Receives one ePub book's metadata from a library control and stores it trimmed, with an
    ''' empty subject stored as "unknow". Each new subject is also appended to the category combo.
    ''' </summary>
    Public Sub ePubCategory(ByVal dcsubject As String, ByVal spath As String, ByVal dccreator As String, ByVal dcpublisher As String, ByVal dccontributor As String, ByVal dcidentifier As String, ByVal dcsource As String, ByVal dcrelation As String, ByVal dccoverage As String)
        Try
            ' Only reports that arrive before the first ListAllePub sets CompleteLoad are kept.
            ' Rebuilding the panel therefore never adds duplicate entries.
            If CompleteLoad = True Then
                Exit Sub
            End If
            If dcsubject.Trim.Length <= 0 Then
                dcsubject = "unknow"
            End If
            ' Every argument is trimmed, so each must be non-Nothing. A Nothing argument throws,
            ' the empty Catch swallows the error, and the book gets no entry.
            Dim epubitemproperties As New DivEpubItems(dcsubject.Trim, spath.Trim, dccreator.Trim, dcpublisher.Trim, dccontributor.Trim, dcidentifier.Trim, dcsource.Trim, dcrelation.Trim, dccoverage.Trim)
            ePubCategories.Add(epubitemproperties)
            If CategoriesArray.IndexOf(dcsubject.Trim) = -1 Then
                ComboBox1Categories.Items.Add(dcsubject.Trim)
                CategoriesArray.Add(dcsubject.Trim)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns True when any ePub subject contains id as a substring. For example, id "Art" matches
    ''' the subject "Modern Art".
    ''' </summary>
    Public Function getCategories(ByVal id As String) As Boolean
        Dim searchcategories As String = id
        Dim found As Boolean = False
        Dim rs = (From div As DivEpubItems In ePubCategories Where div.getdivsubject.Contains(searchcategories) Select div)
        ' With no match, FirstOrDefault gives an empty item whose subject is Nothing.
        Dim txt1 As String = If(rs.FirstOrDefault.getdivsubject, "")
        ' The empty item's subject falls back to "" and has length 0, so a failed search returns
        ' False.
        If txt1.Trim.Length > 0 Then
            found = True
        End If
        Return found
    End Function

    ''' <summary>
    ''' Handles a control's DeleteEpub event by recounting the book folders on disk. The panel and
    ''' ePubCategories are left as they are.
    ''' </summary>
    Public Sub getDeletedUpdate()
        Try
            gpePubLibrary.Header = "ePub Library ( " & IO.Directory.GetDirectories(ePubLibraryString).Count & " ebooks )"

        Catch ex As Exception

        End Try
    End Sub


    Private Sub TabRow1KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        MsgBox("oh")
    End Sub

    Private Sub Image1_MouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image1.MouseEnter
        imgbutton1up()
        SupportFormat.Header = "ePUB eBook Document / Reader"
    End Sub

    Private Sub Image1_MouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image1.MouseLeave
        imgbutton1down()
        SupportFormat.Header = "Document Format"
    End Sub

    ''' <summary>
    ''' The format images act as buttons. A press hands off to Form1 to open the matching kind of
    ''' document.
    ''' </summary>
    Private Sub Image1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image1.MouseDown
        Form1.OpenSupportedFormat()
    End Sub

    Private Sub Image2_MouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image2.MouseEnter
        imgbutton2up()
        SupportFormat.Header = "Rich Text Document / Editor"
    End Sub

    Private Sub Image2_MouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image2.MouseLeave
        imgbutton2down()
        SupportFormat.Header = "Document Format"
    End Sub

    Private Sub Image2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image2.MouseDown
        Form1.createTabpage(Form1.TabPageCtrlRichWebPaf.richtext, "", False)
    End Sub

    Private Sub Image3_MouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image3.MouseEnter
        imgbutton3up()
        SupportFormat.Header = "Windows XPS Document / Reader"
    End Sub

    Private Sub Image3_MouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image3.MouseLeave
        imgbutton3down()
        SupportFormat.Header = "Document Format"
    End Sub

    Private Sub Image3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image3.MouseDown
        Form1.BrowseXPSFile()
    End Sub

    Private Sub Image4_MouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image4.MouseEnter
        imgbutton4up()
        SupportFormat.Header = "Text Document / Editor"
    End Sub

    Private Sub Image4_MouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image4.MouseLeave
        imgbutton4down()
        SupportFormat.Header = "Document Format"
    End Sub

    Private Sub Image4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image4.MouseDown
        Form1.createTabpage(Form1.TabPageCtrlRichWebPaf.richtext, "", False)
    End Sub

    Private Sub Image5_MouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image5.MouseEnter
        imgbutton5up()
        SupportFormat.Header = "docX Document / Reader"
    End Sub

    Private Sub Image5_MouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image5.MouseLeave
        imgbutton5down()
        SupportFormat.Header = "Document Format"
    End Sub

    Private Sub Image5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image5.MouseDown
        Form1.BrowseDocxFile()
    End Sub

    Private Sub Image6_MouseEnter(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image6.MouseEnter
        imgbutton6up()
        SupportFormat.Header = "Html Document / Surf Internet"
    End Sub

    Private Sub Image6_MouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image6.MouseLeave
        imgbutton6down()
        SupportFormat.Header = "Document Format"
    End Sub

    Private Sub Image6_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles Image6.MouseDown
        Form1.createTabpage(Form1.TabPageCtrlRichWebPaf.webpage, "", False)
    End Sub

    ''' <summary>
    ''' Filters the ePub panel by subject. "List All" clears the panel and lists the whole library
    ''' again. Any other subject shows the books whose subject contains it and narrows the author
    ''' combo to those books. While isStartUpLoad is True, neither branch changes the panel.
    ''' </summary>
    Private Sub ComboBox1Categories_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles ComboBox1Categories.SelectionChanged
        Try
            CategorySelectedItem = New ArrayList
            ' When the combo has no selected item, SelectedIndex is -1 and this indexing throws.
            ' The empty Catch then leaves everything as it was.
            Dim searchcategories As String = ComboBox1Categories.Items(ComboBox1Categories.SelectedIndex).ToString
            Dim txt1 As String
            Select Case searchcategories
                Case "List All"
                    If Not isStartUpLoad Then
                        cachefiles.Child.Controls.Clear()
                        ' ListAllePub adds no entries now that CompleteLoad is set, so BindAll
                        ' rebuilds the author list from the entries kept since startup.
                        ComboBox1Authors.Items.Clear()
                        ListAllePub()
                        BindAll()
                        cachefiles.UpdateLayout()
                    End If
                Case Else
                    If Not isStartUpLoad Then
                        cachefiles.Child.Controls.Clear()
                        ' Substring match: choosing "Art" also selects books whose subject is
                        ' "Modern Art" or "Artists".
                        Dim rs = (From div As DivEpubItems In ePubCategories Where div.getdivsubject.Contains(searchcategories) Select div)
                        ComboBox1Authors.Items.Clear()
                        Dim authorcollection As New ArrayList
                        authorcollection.Add("List All")
                        ComboBox1Authors.Items.Add("List All")
                        ' Each matched book's folder is queued, and the author combo is rebuilt
                        ' from the creators of these books only, using the same "unknow" rule and
                        ' de-duplication as BindAll.
                        For Each div As DivEpubItems In rs
                            CategorySelectedItem.Add(div.getdivValue.ToString)
                            txt1 = div.getdivcreator.Trim
                            If txt1.Length() <= 0 Then
                                txt1 = "unknow"
                            End If
                            If authorcollection.IndexOf(txt1) = -1 Then
                                authorcollection.Add(txt1)
                                ComboBox1Authors.Items.Add(txt1)
                            End If
                        Next
                        For Each divitem In CategorySelectedItem
                            If IO.Directory.Exists(divitem.ToString) Then
                                CreateUpdateCtrl(divitem.ToString)
                            End If
                        Next
                    End If
            End Select
            isStartUpLoad = False
            ' The header counts the controls now in the panel, so it shows the number of filtered
            ' books rather than the number of folders.
            gpePubLibrary.Header = "ePub Library ( " & cachefiles.Child.Controls.Count & " ebooks )"
            cachefiles.UpdateLayout()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds one ePub control for a book folder, wired the same way as in ListAllePub. Its
    ''' ePubCategory report is ignored because CompleteLoad is already True.
    ''' </summary>
    Public Sub CreateUpdateCtrl(ByVal spath As String)
        Try
            If IO.Directory.Exists(spath) Then
                Dim ePubLibraryCtrl As New ePubLibraryUserControl1

                ePubLibraryCtrl.openEpubdocument(spath)
                AddHandler ePubLibraryCtrl.DeleteEpub, AddressOf getDeletedUpdate
                AddHandler ePubLibraryCtrl.ePubCategory, AddressOf ePubCategory

                Dim p1 As Forms.FlowLayoutPanel = cachefiles.Child
                p1.Controls.Add(ePubLibraryCtrl)
                cachefiles.UpdateLayout()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds one XPS button control for a cache folder, wired the same way as in ListAllxps. A
    ''' folder that no longer exists is skipped.
    ''' </summary>
    Public Sub CreateXPSbuttonCtrl(ByVal spath As String)
        Try
            If IO.Directory.Exists(spath) Then
                Dim xpsLibraryCtrl As New xpsLibraryButtonUserControl1
                xpsLibraryCtrl.SetXpsCachePath = spath
                AddHandler xpsLibraryCtrl.xpsbuttondetails, AddressOf xpsbtndetails
                AddHandler xpsLibraryCtrl.xpssubjectchange, AddressOf xpsbtnnewsubject

                Dim p1 As Forms.FlowLayoutPanel = cachexpsfiles.Child
                p1.Controls.Add(xpsLibraryCtrl)
            End If

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Filters the ePub panel by the chosen author within the chosen category. The four
    ''' combinations of "List All" and a specific value for the two combos each pick a different
    ''' query.
    ''' </summary>
    Private Sub ComboBox1Authors_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles ComboBox1Authors.SelectionChanged
        Try
            CategorySelectedItem = New ArrayList
            ' No category chosen yet counts as "List All".
            Dim searchcategories As String = If(ComboBox1Categories.SelectedItem, "List All").ToString
            Dim searchauthors As String = ComboBox1Authors.Items(ComboBox1Authors.SelectedIndex).ToString
            Dim txt1 As String
            Select Case searchauthors
                Case "List All"
                    If Not isStartUpLoad Then
                        cachefiles.Child.Controls.Clear()
                        Select Case searchcategories
                            Case "List All"
                                ' With both combos at "List All", the whole library is listed
                                ' again and the author combo is rebuilt from every entry.
                                ComboBox1Authors.Items.Clear()
                                ListAllePub()
                                BindAll()
                                cachefiles.UpdateLayout()
                            Case Else
                                ' With all authors in one category, the author combo is rebuilt
                                ' from that category's books and their controls are recreated.
                                Dim rs = (From div As DivEpubItems In ePubCategories Where div.getdivsubject.Contains(searchcategories) Select div)
                                ComboBox1Authors.Items.Clear()
                                Dim authorcollection As New ArrayList
                                authorcollection.Add("List All")
                                ComboBox1Authors.Items.Add("List All")
                                For Each div As DivEpubItems In rs
                                    CategorySelectedItem.Add(div.getdivValue.ToString)
                                    txt1 = div.getdivcreator.Trim
                                    If txt1.Length() <= 0 Then
                                        txt1 = "unknow"
                                    End If
                                    If authorcollection.IndexOf(txt1) = -1 Then
                                        authorcollection.Add(txt1)
                                        ComboBox1Authors.Items.Add(txt1)
                                    End If
                                Next
                                For Each divitem In CategorySelectedItem
                                    CreateUpdateCtrl(divitem.ToString)
                                Next
                        End Select
                    End If
                Case Else
                    If Not isStartUpLoad Then
                        cachefiles.Child.Controls.Clear()
                        Select Case searchcategories
                            Case "List All"
                                ' Author matching is by substring, so "Ann" also selects books by
                                ' "Annabel". Books shown as "unknow" have an empty creator, which
                                ' does not contain that text.
                                Dim rs = (From div As DivEpubItems In ePubCategories Where div.getdivcreator.Contains(searchauthors) Select div)
                                For Each div As DivEpubItems In rs
                                    CategorySelectedItem.Add(div.getdivValue.ToString)
                                Next
                                For Each divitem In CategorySelectedItem
                                    CreateUpdateCtrl(divitem.ToString)
                                Next
                            Case Else
                                ' Both conditions must hold: the subject contains the category and
                                ' the creator contains the author.
                                Dim rs = (From div As DivEpubItems In ePubCategories Where div.getdivsubject.Contains(searchcategories) And div.getdivcreator.Contains(searchauthors) Select div)
                                For Each div As DivEpubItems In rs
                                    CategorySelectedItem.Add(div.getdivValue.ToString)
                                Next
                                For Each divitem In CategorySelectedItem
                                    CreateUpdateCtrl(divitem.ToString)
                                Next
                        End Select
                    End If
            End Select
            isStartUpLoad = False
            gpePubLibrary.Header = "ePub Library ( " & cachefiles.Child.Controls.Count & " ebooks )"
            cachefiles.UpdateLayout()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Searches the ePub entries case-insensitively for the text in TextBox1search. A book matches
    ''' when any of eight metadata fields contains the text. An empty search text matches every
    ''' entry, because every string contains "".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Button1.Click
        Try
            cachefiles.Child.Controls.Clear()
            CategorySelectedItem = New ArrayList
            Dim searchStr As String = TextBox1search.Text.ToLower.Trim
            ' Or is evaluated without short-circuiting, so every field is lowercased for every
            ' entry.
            Dim rs = (From div As DivEpubItems In ePubCategories Where div.getdivsubject.ToLower.Contains(searchStr) Or div.getdivsource.ToLower.Contains(searchStr) Or div.getdivrelation.ToLower.Contains(searchStr) Or div.getdivpublisher.ToLower.Contains(searchStr) Or div.getdividentifier.ToLower.Contains(searchStr) Or div.getdivcreator.ToLower.Contains(searchStr) Or div.getdivcoverage.ToLower.Contains(searchStr) Or div.getdivcontributor.ToLower.Contains(searchStr) Select div)

            For Each div As DivEpubItems In rs
                CategorySelectedItem.Add(div.getdivValue.ToString)
            Next
            For Each divitem In CategorySelectedItem
                CreateUpdateCtrl(divitem.ToString)
            Next
            gpePubLibrary.Header = "ePub Library ( " & cachefiles.Child.Controls.Count & " ebooks )"
            cachefiles.UpdateLayout()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Collapsing the left column narrows it to 32 pixels, and expanding it restores the width to
    ''' 350 pixels.
    ''' </summary>
    Private Sub leftcol_Collapsed(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles leftcol.Collapsed
        leftpanel.Width = New GridLength(32, GridUnitType.Pixel)
    End Sub

    Private Sub leftcol_Expanded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles leftcol.Expanded
        leftpanel.Width = New GridLength(350, GridUnitType.Pixel)
    End Sub


    Private Sub TabControl1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles TabControl1.SelectionChanged
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists the XPS library and builds its category combo the first time the tab gets focus.
    ''' CompleteLoadxps is set even if the listing fails, so later focus events do nothing.
    ''' </summary>
    Sub TabItem2_GotFocus(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles TabItem2.GotFocus
        Try
            If Not CompleteLoadxps Then
                ListAllxps()
                BindAllxps()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Filters the XPS panel by category. A specific category recreates one button per entry whose
    ''' category contains the chosen text. "List All" rebuilds the panel only when it no longer
    ''' holds the full listing.
    ''' </summary>
    Private Sub ComboBox1xpscategory_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles ComboBox1xpscategory.SelectionChanged
        Try
            Dim searchcategories As String = ComboBox1xpscategory.Items(ComboBox1xpscategory.SelectedIndex).ToString
            Select Case searchcategories
                Case "List All"
                    If isxpssubjectloaded Then
                        ' For example, with 12 books listed, a filter that shows 3 gives 3 ≠ 12,
                        ' so the panel is rebuilt. Setting SelectedIndex to 0 re-enters this
                        ' handler, but the counts are then equal, so it does not loop.
                        If Not xpsbtncount = cachexpsfiles.Child.Controls.Count Then
                            cachexpsfiles.Child.Controls.Clear()
                            ListAllxps()
                            BindAllxps()
                            ComboBox1xpscategory.SelectedIndex = 0
                        End If
                    End If
                Case Else
                    cachexpsfiles.Child.Controls.Clear()
                    ' Entries are never removed from XPSCategories, so their paths come from the
                    ' data collected so far. CreateXPSbuttonCtrl skips any folder that has
                    ' disappeared.
                    Dim rs = (From div As DivXPSItems In XPSCategories Where div.getdivcategory.Contains(searchcategories) Select div)
                    Dim finalfilter As New ArrayList
                    For Each endp As DivXPSItems In rs
                        finalfilter.Add(endp.getdivpath)
                    Next
                    For Each divItem In finalfilter
                        CreateXPSbuttonCtrl(divItem.ToString)
                    Next
                    XPSeBookCollection.Header = "XPS eBook Collection ( " & cachexpsfiles.Child.Controls.Count & " ebooks )"
            End Select
            cachexpsfiles.UpdateLayout()
        Catch ex As Exception

        End Try
    End Sub
End Class
