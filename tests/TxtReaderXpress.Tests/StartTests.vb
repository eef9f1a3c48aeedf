Public Class StartTests
    <Fact>
    Public Sub Form1ConstructsAndLoads()
        Dim f As New TxtReaderXpress.Form1()
        f.Show()
        Application.DoEvents()
        Assert.True(f.IsHandleCreated)
        f.Close()
    End Sub
End Class
