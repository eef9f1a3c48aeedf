Imports System.Net
Imports System.Reflection
Imports TxtReaderXpress

''' <summary>
''' The trial check (demo_startup) and licence key activation (ActivationForm2), answered by the
''' refusing licence service stand-in of stubs/WebServices, reached as the proxy.
''' </summary>
Public Class LicenceTests

    ''' <summary>
    ''' Zero means the server has not started. Otherwise this holds the port the server listens on,
    ''' shared by every test in the class.
    ''' </summary>
    Private Shared ServerPort As Integer = 0

    ''' <summary>Starts the stand-in server once on a free loopback port and makes it the proxy.</summary>
    Private Shared Sub UseServer()
        If ServerPort = 0 Then
            ' The endpoint is read as an IPEndPoint to learn the port that was actually bound.
            ' Later calls reuse that running server instead of starting another.
            ServerPort = CType(Global.Program.Start(0, Application.StartupPath).LocalEndpoint, IPEndPoint).Port
        End If
        ' demo_startup asks for the system proxy, which Mono takes from http_proxy.
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & ServerPort)
        ' The .NET default proxy is also pointed at the server, for requests that use WebRequest's
        ' default proxy rather than the environment variable.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & ServerPort)
    End Sub

    Private Shared Sub ClickLink(ByVal link As LinkLabel)
        ' OnLinkClicked is protected, so it is invoked through reflection to run the LinkClicked
        ' handlers as a real click on the label's first link would. This fails if the label has no
        ' links.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Invoke(link, New Object() {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    <Fact>
    Public Sub TrialAndActivationEndInTheServicesRefusal()
        ' The proxy must be set before demo_startup is created so that its trial check reaches the
        ' server.
        UseServer()
        Dim d As New demo_startup()
        d.Show()
        ' Pumping messages lets the dialog's startup work run before its labels are checked.
        Application.DoEvents()
        d.CheckBox_agree01.Checked = True
        Assert.StartsWith("This copy of TxtReaderXpress is expired.", d.Label_message.Text)
        Assert.False(d.Button_continues.Visible)

        d.TextBox_prepaidkey.Text = "ABCDE-12345-FGHIJ"
        ' The handler sets DialogResult to Yes on the form it receives, so a Yes/No prompt raised
        ' by activation goes ahead.
        ResourceTests.Answer(Sub(m) m.DialogResult = DialogResult.Yes)
        ClickLink(d.LinkLabel_activation_now)
        Assert.Equal("This copy of TxtReaderXpress is not activated. The licence service refused this key.", d.Label_status_activation.Text)
        Assert.False(d.Button_activation_done.Visible)
        Assert.False(database.IsolatedStorageFile_exits("license.xml"))
        Assert.Equal(DialogResult.None, d.DialogResult)
        d.Dispose()
    End Sub

    <Fact>
    Public Sub NoStoredOrUnreadableLicenceLeavesTheTrialDialogOpen()
        Dim d As New demo_startup()
        ' Any stored licence is removed first, so this call runs the no-file case.
        If database.IsolatedStorageFile_exits("license.xml") Then database.IsolatedStorageFile_delete("license.xml")
        d.load_license()
        Assert.Equal(DialogResult.None, d.DialogResult)

        Dim ds As New DataSet("license")
        ds.Tables.Add("data").Columns.Add("_client")
        ds.Tables(0).Rows.Add("not a licence")
        ' This stores a licence file with the right table layout but meaningless contents in its
        ' single "_client" column.
        database.IsolatedStorageFile_write("license.xml", ds)
        Try
            d.load_license()
            Assert.Equal(DialogResult.None, d.DialogResult)
        Finally
            ' Deleting the file in Finally keeps other tests, such as the check at 146, from
            ' seeing it.
            database.IsolatedStorageFile_delete("license.xml")
            d.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RefusedLicenceKeyShowsInvalidAndIsNotKept()
        UseServer()
        Dim f As New ActivationForm2()
        f.TextBox1Snkey.Text = "ABCDE-12345-FGHIJ"
        ' go_submit is called directly instead of through a button. The refusal shows in
        ' RichTextBox3 and must not mark the application as activated.
        f.go_submit()
        Assert.StartsWith("Sorry, the License Key is invalid..", f.RichTextBox3.Text)
        Assert.NotEqual("isActivate", Global.TxtReaderXpress.My.MyProject.Application.MyApplicationActivateProperty)
        f.Dispose()
    End Sub

End Class
