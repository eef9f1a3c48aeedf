Imports System.Web

''' <summary>
''' Asks for the title, description and link of a new eBook resource item. The values are given
''' back URL-encoded, as data.xml stores them; Form1 decodes them for display.
''' </summary>
Public Class eBookAddItemsForm

    WriteOnly Property SetLink() As String
        Set(ByVal value As String)
            TextBox3Link.Text = value
        End Set
    End Property

    WriteOnly Property SetTitle() As String
        Set(ByVal value As String)
            TextBox1Title.Text = value
        End Set
    End Property

    ReadOnly Property GetTitle() As String
        Get
            Return HttpUtility.UrlEncode(TextBox1Title.Text)
        End Get
    End Property

    ReadOnly Property GetDescription() As String
        Get
            Return HttpUtility.UrlEncode(TextBox2Description.Text)
        End Get
    End Property

    ReadOnly Property GetLink() As String
        Get
            Return HttpUtility.UrlEncode(TextBox3Link.Text)
        End Get
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
