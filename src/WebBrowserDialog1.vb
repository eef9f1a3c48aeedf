''' <summary>
''' Shows a web page in an embedded browser inside a dialog: the caller sets GoUrl to start loading
''' a page and GoTitle to set the caption, and the OK and Cancel buttons store the matching
''' DialogResult before closing.
''' </summary>
Public Class WebBrowserDialog1

    ''' <summary>
    ''' Assigning a URL starts navigation at once; the value cannot be read back.
    ''' </summary>
    Public WriteOnly Property GoUrl() As String
        Set(ByVal Value As String)
            WebBrowser1.Navigate(Value)
        End Set
    End Property

    Public WriteOnly Property GoTitle() As String
        Set(ByVal Value As String)
            Me.Text = Value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' When the form is opened with ShowDialog, this value is what ShowDialog returns to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub WebBrowserDialog1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Runs when a loaded document reports completion, pulling focus back to the dialog.
        Me.Focus()
    End Sub
End Class
