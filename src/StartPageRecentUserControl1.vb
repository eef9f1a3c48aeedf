' Shows one recent file as a clickable Windows Forms tile. When the control loads, it fills in the
' file name, an icon and a type description. Hovering over the labels or split panels tints the
' background, and leaving them turns it white again. A click on any of those parts passes the
' stored path to Form1.OpenTheFileToTabPage. SetPath must be called before the control loads,
' because the load handler reads the path only once.
Imports System.Drawing
Imports System.Windows.Forms

Imports System.IO

Public Class StartPageRecentUserControl1

    Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Stays empty until SetPath is called; an empty path fails the File.Exists check, so the
    ''' labels keep their designer text.
    ''' </summary>
    Private sPath As String = ""

    WriteOnly Property SetPath() As String
        Set(ByVal value As String) 
            sPath = value
        End Set
    End Property

    Private Sub SplitContainer1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        Label1title.MouseHover, Label2DocType.MouseHover, _
        SplitContainer1.Panel1.MouseHover, SplitContainer1.Panel2.MouseHover, Label1.MouseHover

        ' The same handler is wired to every child part, so the whole tile is highlighted no
        ' matter which part is under the pointer.
        Me.BackColor = Color.FloralWhite

    End Sub
    Private Sub SplitContainer1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        Label2DocType.MouseLeave, Label1title.MouseLeave, SplitContainer1.Panel1.MouseLeave, _
        SplitContainer1.Panel2.MouseLeave, Label1.MouseLeave

        Me.BackColor = Color.White

    End Sub

    Private Sub me_onclick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        Label2DocType.Click, Label1title.Click, SplitContainer1.Panel1.Click, _
        SplitContainer1.Panel2.Click, Label1.Click

        ' Uses the current value of sPath, which may be empty if SetPath was never called.
        Form1.OpenTheFileToTabPage(sPath, False)

    End Sub

    Sub me_load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' If the file does not exist, or if the path makes any call here throw, the exception
            ' is swallowed and the labels are left as designed.
            If System.IO.File.Exists(sPath) Then

                Label1title.Text = Path.GetFileName(sPath)

                ' ToLower makes the match case-insensitive: "Notes.TXT" gives ".txt", which picks
                ' image index 5. An extension not in this list leaves the icon and type text
                ' unchanged.
                Dim x as String = Path.GetExtension(sPath).ToLower
                if x = ".txt" Then
                    Label1.ImageIndex = 5
                    Label2DocType.Text = "Text Document"
                elseIf x = ".rtf" Then
                    Label1.ImageIndex = 4
                    Label2DocType.Text = "Rich Text Document"
                elseIf x = ".docx" Then
                    Label1.ImageIndex = 0
                    Label2DocType.Text = "docx Document"
                elseIf x = ".htm" Then
                    Label1.ImageIndex = 2
                    Label2DocType.Text = "Html Document"
                elseIf x = ".html" Then
                    Label1.ImageIndex = 2
                    Label2DocType.Text = "Html Document"
                elseIf x = ".epub" Then
                    Label1.ImageIndex = 1
                    Label2DocType.Text = "ePub eBook Document"
                elseIf x = ".log" Then
                    Label1.ImageIndex = 5
                    Label2DocType.Text = "Log File"
                elseIf x = ".xps" Then
                    Label1.ImageIndex = 3
                    Label2DocType.Text = "Windows XPS Document"
                End If        
            End If
        Catch ex As Exception 
        End Try
    End Sub

End Class
