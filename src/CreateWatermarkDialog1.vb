''' <summary>
''' Asks for the watermark that CreateWpsWatermark lays over every page of an XPS tab.
''' </summary>
Public Class CreateWatermarkDialog1

    ReadOnly Property getwatermarktext() As String
        Get
            Return Me.TextBox1text.Text
        End Get
    End Property

    ''' <summary>
    ''' The colour named in the list; before a choice it is the first entry.
    ''' </summary>
    ReadOnly Property getcolor() As Color
        Get
            Return Color.FromName(Me.ComboBox1color.Text)
        End Get
    End Property

    Private Sub CreateWatermarkDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ComboBox1color.SelectedIndex = 0
    End Sub

    Private Sub ComboBox1color_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1color.SelectedIndexChanged
        Me.TextBox1text.ForeColor = getcolor
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
