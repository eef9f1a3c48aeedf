''' <summary>
''' Button1 opens an online purchase page through the shell's default handler, ignoring any launch
''' failure, and Button4 closes the dialog.
''' </summary>
Public Class LicenceDialog1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Process.Start("https://secure.shareit.com/shareit/cart.html?PRODUCT[YOUR_PRODUCT_ID]=1")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub

End Class
