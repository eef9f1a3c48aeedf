Imports System.IO

''' <summary>
''' Details of a library book, shown when its tile is clicked: Read returns OK, Remove returns Abort
''' and Close returns Cancel. With a cache folder (XPS books) the category can be changed; a changed
''' category is written to &lt;cache&gt;\booksubject.txt and handed back by getBooksubject.
''' </summary>
Public Class eBookDetailsDialog1

    Private cachepath As String = ""
    ''' <summary>
    ''' The category as booksubject.txt held it when the dialog opened.
    ''' </summary>
    Private oldsubject As String = "unknow"
    Private newsubject As String = ""

    WriteOnly Property setBookType() As String
        Set(ByVal value As String)
            Me.Text = value.ToUpper & " eBook"
        End Set
    End Property

    WriteOnly Property setTitle() As String
        Set(ByVal value As String)
            Me.Label1title.Text = value
        End Set
    End Property

    WriteOnly Property setAuthor() As String
        Set(ByVal value As String)
            Me.Label2author.Text = value
        End Set
    End Property

    WriteOnly Property setDescription() As String
        Set(ByVal value As String)
            Me.TextBox1description.Text = value
        End Set
    End Property

    ''' <summary>
    ''' A missing or empty path leaves the cover blank.
    ''' </summary>
    WriteOnly Property setBookImage() As String
        Set(ByVal value As String)
            If File.Exists(value) Then Me.PictureBox1.Image = New Bitmap(value)
        End Set
    End Property

    WriteOnly Property setCachepath() As String
        Set(ByVal value As String)
            cachepath = value
        End Set
    End Property

    ''' <summary>
    ''' The new category once the dialog has closed, or "" when it did not change.
    ''' </summary>
    ReadOnly Property getBooksubject() As String
        Get
            Return newsubject
        End Get
    End Property

    Private Sub eBookDetailsDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.GroupBox1subject.Visible = cachepath.Length > 0
        Try
            If File.Exists(cachepath & "\booksubject.txt") Then
                For Each line As String In File.ReadAllLines(cachepath & "\booksubject.txt")
                    If line.StartsWith("subjecttext=") Then oldsubject = line.Replace("subjecttext=", "").Trim
                Next
            End If
        Catch ex As Exception
        End Try
        Me.ComboBox1subject.Text = oldsubject
    End Sub

    ''' <summary>
    ''' subject= is the category's place in the list (-1 for one typed in), subjecttext= its name.
    ''' </summary>
    Private Sub eBookDetailsDialog1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim subject As String = Me.ComboBox1subject.Text.Trim
        If cachepath.Length = 0 Or subject.Length = 0 Or subject = oldsubject Then Exit Sub
        Try
            Dim writer As New StreamWriter(cachepath & "\booksubject.txt", False)
            writer.WriteLine("subject=" & Me.ComboBox1subject.FindStringExact(subject))
            writer.WriteLine("subjecttext=" & subject)
            writer.Close()
            newsubject = subject
        Catch ex As Exception
        End Try
    End Sub

End Class
