Public Class ErrorDialog1

    ''' <summary>
    ''' Shows the message without blocking the caller; an empty title keeps the default caption.
    ''' </summary>
    Public Overloads Sub Show(ByVal txt As String, ByVal msgtitle As String)
        TextBox1.Text = txt
        If msgtitle <> "" Then Me.Text = msgtitle
        MyBase.Show()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
