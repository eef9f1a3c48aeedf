Imports System.IO
Imports System.Windows.Forms
Public Class xpsLibraryButtonUserControl1

    Dim ExePath As String = ""
    Dim xpscachepathstring As String = "" '//--- the abslute of cache path

    '--- local variable for others.
    Dim originalxpspath As String = "" '-- the path reported by system
    Dim descriptionText As String = ""
    Dim screenshot As String = "" '// the path of screenshot path.
    Dim screenshottmp As String = "" '// the path of screenshot path.
    Dim subjecttext As String = "unknow" ' --- not include . xx 
    ''' <summary>
    ''' Must be set before Load runs, since Load builds the screenshot, toc.txt and booksubject.txt
    ''' paths from it.
    ''' </summary>
    Public WriteOnly Property SetXpsCachePath() As String
        Set(ByVal value As String)
            xpscachepathstring = value
        End Set
    End Property


    Public Event xpsbuttondetails(ByVal paths As String, ByVal categorys As String) 'check out the paths is the path which need to open

    Public Event xpssubjectchange(ByVal paths As String, ByVal newsubject As String) 'check out the paths is the path which need to change

    Private Sub xpsLibraryButtonUserControl1_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ExePath = System.Diagnostics.Process.GetCurrentProcess().MainModule.FileName
        ExePath = Path.GetDirectoryName(ExePath) '// ExePath 这个变量只能在这个函数 funtionLoad 中正常获取返回前程序主目录

        screenshot = xpscachepathstring & "\screeshot.png" '// it is better for app can read every page image from wpf file.


        Dim tocpath As String = xpscachepathstring & "\toc.txt" '// the toc.txt file the link to text and wpf file.


        ' Runs after ExePath is set, because the default cover is taken from the ico folder under
        ' ExePath.
        LoadImageCover(screenshot)

        Try
            Dim ReadFile As New System.IO.StreamReader(tocpath)
            Dim line As String
            Do While ReadFile.Peek >= 0
                line = ReadFile.ReadLine

                ' Keys are matched at the start of the line, and a later line with the same key
                ' overwrites an earlier one.
                If line.StartsWith("file=") Then
                    originalxpspath = line.Replace("file=", "").Trim
                End If
                If line.StartsWith("description=") Then
                    descriptionText = line.Replace("description=", "").Trim
                End If
            Loop
            ReadFile.Close()

            TextBox1Title2.Text = IO.Path.GetFileNameWithoutExtension(originalxpspath) '---  set name

            ToolTip1.SetToolTip(TextBox1Title2, TextBox1Title2.Text)



            ' readcategory runs first so the event carries the stored category, or "unknow" when
            ' none is found. Any failure reading toc.txt skips the event.
            readcategory()
            RaiseEvent xpsbuttondetails(xpscachepathstring, subjecttext)
         
        Catch ex As Exception

        End Try

        

    End Sub

    Public Sub LoadImageCover(Optional ByVal imagepath As String = "")
        Try
            Dim strpicturebutton As String = ExePath & "\ico\xps_button_1.png"  '// default  button and picture
        
            If File.Exists(imagepath) Then
                ' The cover is drawn from a temp copy, so the bitmap keeps its lock on that copy
                ' and not on the cache screenshot. This lets the cache folder be deleted while the
                ' tile still shows the cover. The empty file GetTempFileName creates is removed at
                ' once, and the copy when the tile is disposed.
                Dim tmpfile As String = System.IO.Path.GetTempFileName()
                screenshottmp = tmpfile + System.IO.Path.GetExtension(imagepath)
                File.Copy(imagepath, screenshottmp)
                File.Delete(tmpfile)
                SplitContainer1.Panel1.BackgroundImage = New Bitmap(screenshottmp, True)
            Else
                SplitContainer1.Panel1.BackgroundImage = New Bitmap(strpicturebutton)
            End If
        Catch ex As Exception
        End Try
    End Sub

  
    Public Sub readcategory()

        Try
            Dim filepath As String = xpscachepathstring & "\booksubject.txt"
            If File.Exists(filepath) Then
                Using ReadFile As New System.IO.StreamReader(filepath)

                    Dim line As String
                    Dim k As Integer = 0
                    Do While ReadFile.Peek >= 0
                        line = ReadFile.ReadLine
                        If line.StartsWith("subject=") Then
                            k = line.Replace("subject=", "").Trim
                        End If
                        If line.StartsWith("subjecttext=") Then
                            subjecttext = line.Replace("subjecttext=", "").Trim
                        End If
                    Loop
                End Using

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' ' --- open the wpf files.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SplitContainer1_Panel1_click(sender As Object, e As EventArgs) Handles TextBox1Title2.Click, SplitContainer1.Panel1.Click

        Dim mybook As New eBookDetailsDialog1
        mybook.setBookType = "xps"
        mybook.setBookImage = screenshottmp
        mybook.setTitle = IO.Path.GetFileNameWithoutExtension(originalxpspath)
        mybook.setDescription = (descriptionText)
        mybook.setCachepath = xpscachepathstring
        ' Abort means remove and OK means open. Cancel may carry a new category, and an empty
        ' getBooksubject means nothing changed.
        Select Case mybook.ShowDialog
            Case Windows.Forms.DialogResult.Abort

                Dim answer As DialogResult = MsgBox("sure you want to remove this ebook from library?", MsgBoxStyle.YesNo)

                If answer = DialogResult.Yes Then
                    Try
                        IO.Directory.Delete(xpscachepathstring, True) '// delete the cache folder.
                        ' Disposing removes the tile now that its cache folder is gone.
                        Me.Dispose() '// xpslibrary should be removed.
                    Catch ex As Exception
                        MsgBox("sorry, the ebook could not be removed." & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
                    End Try
                End If


            Case Windows.Forms.DialogResult.OK


                ' A relative entry is resolved against the app's xps folder, e.g. ".\a.xps"
                ' becomes StartupPath\xps\a.xps. The field keeps the resolved path.
                If originalxpspath.StartsWith(".\") Then
                    originalxpspath = Application.StartupPath & "\xps\" & originalxpspath.Replace(".\", "")
                End If
                If File.Exists(originalxpspath) Then
                    Form1.createTabpage(Form1.TabPageCtrlRichWebPaf.wpfpage, originalxpspath, True)
                Else '--- no file exists in disk.

                    MsgBox("sorry, the ebook required is missing.", MsgBoxStyle.Information)

                End If

            Case Windows.Forms.DialogResult.Cancel

                Dim newSubject As String = mybook.getBooksubject
                If newSubject.Length > 0 Then
                    RaiseEvent xpssubjectchange(xpscachepathstring, newSubject)
                End If


        End Select
        mybook.Dispose()

    End Sub

    Private Sub xpsLibraryButtonUserControl1_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' The cover's temp copy is released with the tile.
        Try
            If SplitContainer1.Panel1.BackgroundImage IsNot Nothing Then SplitContainer1.Panel1.BackgroundImage.Dispose()
            If screenshottmp.Length > 0 Then File.Delete(screenshottmp)
        Catch ex As Exception
        End Try
    End Sub


End Class
