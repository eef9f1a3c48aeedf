Imports System.IO


''' <summary>
''' Startup gate dialog that decides whether the application may go on, either from a license kept
''' in isolated storage or from trial or activation data fetched from a web service. On Load the
''' starting panel is chosen, then load_license runs; a stored license that matches the shared
''' token, the product name and this machine's MAC or user name closes the form with OK straight
''' away. Otherwise, accepting the terms runs obtain_data for trial status, or entering a prepaid
''' key runs obtain_data_activation, which on success writes a fresh license.xml for the next start.
''' Requests carry a client table, encrypted and URL-encoded, inside a table that also holds _auth,
''' and replies count only when their decrypted _auth equals the form's own. The caller reads
''' DialogResult, OK to continue and Cancel to stop, and must call show_activation_dialog before
''' showing the form to open on the activation panel.
''' </summary>
Public Class demo_startup
    ''' <summary>
    ''' Filled only by load_system_setting; no other method in this form reads it.
    ''' </summary>
    Dim ds_system_settings As New DataSet

    ''' <summary>
    ''' Encrypted token sent with every request and compared, after decrypting both sides, with the
    ''' _auth found in server replies and in the stored license.
    ''' </summary>
    Dim _auth As String = EncryptTextClass.enc_true("YOUR_AUTH_SECRET")
    ''' <summary>
    ''' Web service client shared by the connection check and both fetch methods; each of them sets
    ''' its Proxy to the system proxy before calling.
    ''' </summary>
    Dim svc As New TxtReaderXpress.briroza.authservice
    ''' <summary>
    ''' Set by show_activation_dialog and read once in the Load handler, so changing it after Load
    ''' has no effect.
    ''' </summary>
    Dim goto_activation_dialog As Boolean = False


    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Sub load_system_setting()
        ' A missing settings file leaves ds_system_settings empty and raises no error.
        If (File.Exists(String.Format("{0}{1}", database.get_data_path, "system_settings.xml"))) Then
            ds_system_settings.ReadXml(String.Format("{0}{1}", database.get_data_path, "system_settings.xml"))
        End If
    End Sub

    Sub show_activation_dialog()
        goto_activation_dialog = True
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub demo_startup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opening directly on the activation panel hides the link that would switch to that same
        ' panel.
        If (goto_activation_dialog) Then
            LinkLabel_activation.Visible = False
            show_panel_dialog(2)
        Else
            show_panel_dialog(0)
        End If


        load_default()
        ' Runs after the panel is chosen; a valid stored license closes the form with OK before
        ' the user acts on any panel.
        load_license()


    End Sub

    ''' <summary>
    ''' Fills the title labels from the assembly's title attribute.
    ''' </summary>
    Sub load_default()

        Label_appname.Text = (My.Application.Info.Title)
        Label1_title2.Text = (String.Format("{0} is trying to retrieve data from server before continue. Request an internet connection", My.Application.Info.Title))

    End Sub

    ''' <summary>
    ''' Exactly one panel is reparented into SplitContainer_bg.Panel2 and the other two are moved
    ''' onto the first tab page; going by the callers, 0 is the starting view, 1 is the trial view
    ''' and 2 is the prepaid key view. Any other value leaves every panel where it is.
    ''' </summary>
    Sub show_panel_dialog(ByVal tabid As Integer)
        Select Case tabid
            Case 0
                Panel1.Parent = SplitContainer_bg.Panel2
                Panel2.Parent = TabControl1.TabPages(0)
                Panel3.Parent = TabControl1.TabPages(0)
            Case 1

                Panel1.Parent = TabControl1.TabPages(0)
                Panel2.Parent = SplitContainer_bg.Panel2
                Panel3.Parent = TabControl1.TabPages(0)

            Case 2
                Panel1.Parent = TabControl1.TabPages(0)
                Panel2.Parent = TabControl1.TabPages(0)
                Panel3.Parent = SplitContainer_bg.Panel2
        End Select
    End Sub
    Private Sub CheckBox_agree01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_agree01.CheckedChanged
        ' Only checking the box moves on to the trial view and fetch; unchecking it does nothing.
        If (CheckBox_agree01.Checked) Then

            show_panel_dialog(1)
            obtain_data()

        End If
    End Sub

    Private Sub LinkLabel_activation_now_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_activation_now.LinkClicked
        ' The key must be longer than 10 characters after trimming; shorter input only shows a
        ' hint and sends nothing.
        If (TextBox_prepaidkey.Text.Trim.Length > 10) Then
            Dim result As DialogResult
            Dim sb As New Text.StringBuilder

            sb.AppendLine("Sure, you want to use this key to continues activation.")
            sb.AppendLine(String.Format("on this computer : {0}", My.User.Name.Trim))
            sb.AppendLine(vbCrLf)
            sb.AppendLine(String.Format("After activation this key is void."))

            ' The MsgBoxResult is stored in a DialogResult, and the comparison holds because both
            ' enums give Yes the same value.
            result = MsgBox(sb.ToString, MsgBoxStyle.YesNo)

            If (result = Windows.Forms.DialogResult.Yes) Then
                obtain_data_activation()
            End If


        Else

            MsgBox("Please use copy and paste the prepaid key into the prepaid key field.", MsgBoxStyle.Information)

        End If

    End Sub

    ''' <summary>
    ''' Takes the text inside the parentheses of the installed UI culture's English name. Example:
    ''' "English (United States)" has "(" at index 8 and length 23, so Substring(9, 23 - 8 - 2 = 13)
    ''' gives "United States", which becomes "UNITED STATES". If Substring throws, the catch strips
    ''' the parentheses from the whole name.
    ''' </summary>
    Function GetTheCountryName() As String

        ' Slashes become spaces before the parentheses are looked for.
        Dim myName As String = Globalization.CultureInfo.InstalledUICulture.EnglishName.Replace("/", " ")
        Try
            myName = myName.Substring((myName.IndexOf("(", 0) + 1), (myName.Length - myName.IndexOf("(", 0) - 2))
            myName = myName.Replace(")", " ")

        Catch ex As Exception
            myName = myName.Replace("(", "")
            myName = myName.Replace(")", "")
        End Try

        myName = myName.ToUpper.Trim()

        Return myName

    End Function

    ''' <summary>
    ''' Builds the one-row "client" table sent with a trial request, identifying the product, user,
    ''' computer, country and MAC address.
    ''' </summary>
    Function datatable_client() As DataTable

        Dim dt As DataTable
        Dim dr As DataRow
        Dim result_mac As String
        dt = New DataTable("client")

        With dt
            .Columns.Add("_auth", Type.GetType("System.String"))
            .Columns.Add("_apps", Type.GetType("System.String"))
            .Columns.Add("_user", Type.GetType("System.String"))
            .Columns.Add("_computer", Type.GetType("System.String"))
            .Columns.Add("_country", Type.GetType("System.String"))
            .Columns.Add("_mac", Type.GetType("System.String"))
            .Columns.Add("_startdate", Type.GetType("System.String"))
        End With

        ' Colons are removed from the MAC, and an empty result is replaced with "mac" so the
        ' column is never blank.
        result_mac = GetMacAddressClass.GetMacAddress_ByComputer_name(My.Computer.Name).Replace(":", "")
        If (result_mac.Trim.Length <= 0) Then
            result_mac = "mac"
        End If

        dr = dt.NewRow()
        dr.Item("_auth") = database.url_encode(_auth)
        dr.Item("_apps") = My.Application.Info.ProductName.Trim
        dr.Item("_user") = My.User.Name.Trim
        dr.Item("_computer") = My.Computer.Name.Trim
        dr.Item("_country") = GetTheCountryName()
        dr.Item("_mac") = result_mac
        ' Uses the creation time of the application folder, stored as text in a string column.
        dr.Item("_startdate") = Directory.GetCreationTime(Application.StartupPath)
        dt.Rows.Add(dr)

        Return dt


    End Function
    ''' <summary>
    ''' Same columns and values as datatable_client, plus the prepaid key entered on the activation
    ''' panel.
    ''' </summary>
    Function datatable_client_activation() As DataTable

        Dim dt As DataTable
        Dim dr As DataRow
        Dim result_mac As String
        dt = New DataTable("client")

        With dt
            .Columns.Add("_auth", Type.GetType("System.String"))
            .Columns.Add("_apps", Type.GetType("System.String"))
            .Columns.Add("_user", Type.GetType("System.String"))
            .Columns.Add("_computer", Type.GetType("System.String"))
            .Columns.Add("_country", Type.GetType("System.String"))
            .Columns.Add("_mac", Type.GetType("System.String"))
            .Columns.Add("_startdate", Type.GetType("System.String"))
            .Columns.Add("_prepaidKey", Type.GetType("System.String"))
        End With

        result_mac = GetMacAddressClass.GetMacAddress_ByComputer_name(My.Computer.Name).Replace(":", "")
        If (result_mac.Trim.Length <= 0) Then
            result_mac = "mac"
        End If

        dr = dt.NewRow()
        dr.Item("_auth") = database.url_encode(_auth)
        dr.Item("_apps") = My.Application.Info.ProductName.Trim
        dr.Item("_user") = My.User.Name.Trim
        dr.Item("_computer") = My.Computer.Name.Trim
        dr.Item("_country") = GetTheCountryName()
        dr.Item("_mac") = result_mac
        dr.Item("_startdate") = Directory.GetCreationTime(Application.StartupPath)
        ' Trimmed, upper-cased and stripped of every inner space, so " ab12 cd34 " is sent as
        ' "AB12CD34".
        dr.Item("_prepaidKey") = TextBox_prepaidkey.Text.Trim.ToUpper.Replace(" ", "")
        dt.Rows.Add(dr)


        Return dt


    End Function

    ''' <summary>
    ''' Builds the record stored as the license after a successful activation; the table is named
    ''' "data" because load_license reads ds_my.Tables("data") after decrypting it.
    ''' </summary>
    Function datatable_client_licensed() As DataTable
        Dim dt As DataTable
        Dim dr As DataRow
        Dim result_mac As String
        dt = New DataTable("data")

        With dt
            .Columns.Add("_auth", Type.GetType("System.String"))
            .Columns.Add("_apps", Type.GetType("System.String"))
            .Columns.Add("_user", Type.GetType("System.String"))
            .Columns.Add("_computer", Type.GetType("System.String"))
            .Columns.Add("_mac", Type.GetType("System.String"))
            .Columns.Add("_startdate", Type.GetType("System.String"))
            .Columns.Add("_activated", Type.GetType("System.String"))
        End With

        result_mac = GetMacAddressClass.GetMacAddress_ByComputer_name(My.Computer.Name).Replace(":", "")
        If (result_mac.Trim.Length <= 0) Then
            result_mac = "mac"
        End If

        dr = dt.NewRow()
        dr.Item("_auth") = database.url_encode(_auth)
        dr.Item("_apps") = My.Application.Info.ProductName.Trim
        dr.Item("_user") = My.User.Name.Trim
        dr.Item("_computer") = My.Computer.Name.Trim
        dr.Item("_mac") = result_mac
        ' Activation time as text in the "yyyy/MM/dd, hh:mm:ss tt" format, a 12-hour clock with an
        ' AM/PM marker.
        dr.Item("_startdate") = (Now.ToString("yyyy/MM/dd, hh:mm:ss tt"))
        ' The string "true" is what CBool in load_license turns into True.
        dr.Item("_activated") = "true"
        dt.Rows.Add(dr)

        Return dt
    End Function
    Sub datatable_client_load(ByVal dt As DataTable)


    End Sub
    ''' <summary>
    ''' Wraps a client DataSet for sending: its XML is encrypted, then URL-encoded, and placed in
    ''' _client beside the URL-encoded _auth, in a single-row "data" table of an unnamed DataSet.
    ''' </summary>
    Function datatable_data_send(ByVal ds_client As DataSet) As DataSet

        Dim encstring_myclient As String = database.url_encode(EncryptTextClass.enc_true(ds_client.GetXml()))

        Dim ds As DataSet
        Dim dt As DataTable
        Dim dr As DataRow

        ds = New DataSet()
        dt = New DataTable("data")
        dt.Columns.Add("_auth", Type.GetType("System.String"))
        dt.Columns.Add("_client", Type.GetType("System.String"))

        dr = dt.NewRow()
        dr.Item("_auth") = database.url_encode(_auth)
        dr.Item("_client") = encstring_myclient
        dt.Rows.Add(dr)

        ds.Tables.Add(dt)

        Return ds
    End Function

    ''' <summary>
    ''' Packs a client DataSet for local storage in a DataSet named "license" whose "data" table
    ''' holds only _client; load_license undoes this by URL-decoding, decrypting and parsing
    ''' _client.
    ''' </summary>
    Function datatable_data_licensed(ByVal ds_client As DataSet) As DataSet

        Dim encstring_myclient As String = database.url_encode(EncryptTextClass.enc_true(ds_client.GetXml()))

        Dim ds As DataSet
        Dim dt As DataTable
        Dim dr As DataRow

        ds = New DataSet("license")
        dt = New DataTable("data")

        dt.Columns.Add("_client", Type.GetType("System.String"))
        dr = dt.NewRow()

        dr.Item("_client") = encstring_myclient
        dt.Rows.Add(dr)

        ds.Tables.Add(dt)

        Return ds
    End Function


    ''' <summary>
    ''' With no license.xml, or on any exception such as a corrupt file or a missing table, the
    ''' method returns quietly and the dialog stays open as if unlicensed.
    ''' </summary>
    Sub load_license()
        Try

            If (database.IsolatedStorageFile_exits("license.xml")) Then
                Dim ds_license As DataSet
                ds_license = database.IsolatedStorageFile_get("license.xml")
                Dim encstring_my As String
                Dim ds_my As DataSet
                Dim encstring_auth As String
                ds_my = New DataSet()

                encstring_my = database.get_datatable_value(ds_license.Tables("data"), "_client")
                ' The reverse of datatable_data_licensed: URL-decode first, then decrypt, then
                ' parse the XML.
                encstring_my = EncryptTextClass.dec_true(database.url_decode((encstring_my)))
                ds_my.ReadXml(New StringReader(encstring_my))

                encstring_auth = database.url_decode(database.get_datatable_value(ds_my.Tables("data"), "_auth"))

                ' The stored token and the product name must both match this build before the
                ' machine checks are made.
                If ((EncryptTextClass.dec_true(encstring_auth) = EncryptTextClass.dec_true(_auth)) AndAlso database.get_datatable_value(ds_my.Tables("data"), "_apps") = My.Application.Info.ProductName.Trim) Then
                    Dim activated_status As Boolean = False
                    ' When _activated is true, a match on either the MAC address or the user name
                    ' is enough to accept the license.
                    If (CBool(database.get_datatable_value(ds_my.Tables("data"), "_activated"))) Then

                        Dim result_mac As String = GetMacAddressClass.GetMacAddress_ByComputer_name(My.Computer.Name).Replace(":", "").Trim
                        If (database.get_datatable_value(ds_my.Tables("data"), "_mac") = result_mac) Then
                            activated_status = True
                        End If

                        If (database.get_datatable_value(ds_my.Tables("data"), "_user") = My.User.Name.Trim) Then
                            activated_status = True
                        End If
                    End If

                    If (activated_status) Then
                        action_continues()

                    End If

                End If

            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub LinkLabel_retrieve_data_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_retrieve_data.LinkClicked
        obtain_data()
    End Sub


    ''' <summary>
    ''' True only when HelloWorld returns exactly "Hello World". A different reply returns False
    ''' with no message, while an exception shows the retry link and a message.
    ''' </summary>
    Function load_check_internet_connection() As Boolean
        Dim b_result As Boolean = False
        Try
            Dim proxyy As Net.IWebProxy = Net.WebRequest.GetSystemWebProxy()
            svc.Proxy = proxyy

            If (svc.HelloWorld() = "Hello World") Then
                b_result = True
            End If
        Catch ex As Exception
            LinkLabel_retrieve_data.Visible = True
            MsgBox("Sorry, please check the internet connection", MsgBoxStyle.Information)
        End Try

        Return b_result

    End Function
    ''' <summary>
    ''' Sends the client table with the prepaid key, checks the reply's token twice, and on an
    ''' activated reply stores a new license and shows the done button.
    ''' </summary>
    Sub obtain_data_activation()
        Try
            If (load_check_internet_connection()) Then
                Label_status_activation.Text = "connecting to server .."

                Dim ds_my As DataSet
                Dim ds_obtained As DataSet
                Dim encstring_auth As String
                Dim encstring_server As String
                Dim dt As DataSet
                Dim localstoraed_ds As DataSet

                ds_my = New DataSet()
                ds_my.Tables.Add(datatable_client_activation())

                Dim proxyy As Net.IWebProxy = Net.WebRequest.GetSystemWebProxy()
                svc.Proxy = proxyy

                dt = datatable_data_send(ds_my)

                ' The reply's "data" table holds the URL-encoded _auth and an encrypted,
                ' URL-encoded _server XML document.
                ds_obtained = svc.obtainActivationData(dt)

                localstoraed_ds = New DataSet()
                encstring_auth = database.get_datatable_value(ds_obtained.Tables("data"), "_auth")
                encstring_server = database.get_datatable_value(ds_obtained.Tables("data"), "_server")
                ' The server document is decrypted and parsed only when the outer token matches;
                ' otherwise localstoraed_ds stays empty.
                If (EncryptTextClass.dec_true(database.url_decode(encstring_auth)) = EncryptTextClass.dec_true(_auth)) Then

                    encstring_server = EncryptTextClass.dec_true(database.url_decode(encstring_server))
                    localstoraed_ds.ReadXml(New StringReader(encstring_server))

                End If

                Dim encstring_serverauth As String = database.url_decode(database.get_datatable_value(localstoraed_ds.Tables("server"), "_auth"))

                ' A token inside the server document that does not match closes the form with
                ' Cancel.
                If (EncryptTextClass.dec_true(encstring_serverauth) = EncryptTextClass.dec_true(_auth)) Then
                    If (database.get_datatable_value(localstoraed_ds.Tables(0), "_activated")) Then
                        Dim str As String
                        Dim ds As DataSet
                        str = String.Format("This copy of {0} is activated. {1}", My.Application.Info.Title, database.get_datatable_value(localstoraed_ds.Tables(0), "_message"))
                        Label_status_activation.Text = str
                        ' The key field, the activation link and Cancel are disabled or hidden, so
                        ' Button_activation_done is the only way forward.
                        LinkLabel_activation_now.Visible = False
                        Cancel_Button.Visible = False
                        TextBox_prepaidkey.Enabled = False

                        Button_activation_done.Visible = True

                        ds = New DataSet()
                        ds.Tables.Add(datatable_client_licensed())

                        ' Any older license is deleted before the new one is written.
                        If (database.IsolatedStorageFile_exits("license.xml")) Then
                            database.IsolatedStorageFile_delete("license.xml")
                        End If

                        database.IsolatedStorageFile_write("license.xml", datatable_data_licensed(ds))

                    Else
                        Dim str As String
                        str = String.Format("This copy of {0} is not activated. {1}", My.Application.Info.Title, database.get_datatable_value(localstoraed_ds.Tables(0), "_message"))
                        Label_status_activation.Text = str
                    End If

                Else
                    action_close()

                End If

            End If


        Catch ex As Exception
            ' In debug mode the raw exception text is shown; otherwise a fixed failure message is.
            If (database.isDebugMode()) Then
                Label_status_activation.Text = ex.Message
                MsgBox(ex.Message)
            Else
                Label_status_activation.Text = "failure to obtain data."
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Fetches trial status and shows the use counter; the continue button appears only when the
    ''' trial has not expired.
    ''' </summary>
    Sub obtain_data()
        Dim localstoraed_ds As DataSet
        Dim encstring_auth As String
        Dim str As String

        Try
            If (load_check_internet_connection()) Then
                Label_status01.Text = "connecting to server .."


                Dim ds_my As DataSet
                Dim ds_obtained As DataSet
                ds_my = New DataSet()

                ds_my.Tables.Add(datatable_client())


                Dim proxyy As Net.IWebProxy = Net.WebRequest.GetSystemWebProxy()
                svc.Proxy = proxyy

                Dim dt As DataSet
                dt = datatable_data_send(ds_my)
                ds_obtained = svc.obtainTrialData(dt)


                ' Unlike the activation reply, the trial reply is not decrypted, and its "server"
                ' table is read directly.
                localstoraed_ds = ds_obtained

                encstring_auth = database.url_decode(database.get_datatable_value(localstoraed_ds.Tables("server"), "_auth"))

                If (EncryptTextClass.dec_true(encstring_auth) = EncryptTextClass.dec_true(_auth)) Then

                    ' An expired trial shows the counter message and leaves before
                    ' Button_continues is shown, so the user can only cancel.
                    If (database.get_datatable_value(localstoraed_ds.Tables(0), "_expired")) Then
                        Dim str1 As String
                        str1 = String.Format("This copy of {0} is expired. You been used {1}  of {2} time, since {3}", My.Application.Info.Title, database.get_datatable_value(localstoraed_ds.Tables(0), "_counter"), database.get_datatable_value(localstoraed_ds.Tables(0), "_counter_max"), database.get_datatable_value(localstoraed_ds.Tables(0), "_startdate"))
                        Label_message.Text = str1
                        Label_status01.Text = ""
                        Exit Sub
                    End If

                    str = String.Format("This copy of {0} is shareware. You been used {1} of {2} time,  since {3}", My.Application.Info.Title, database.get_datatable_value(localstoraed_ds.Tables(0), "_counter"), database.get_datatable_value(localstoraed_ds.Tables(0), "_counter_max"), database.get_datatable_value(localstoraed_ds.Tables(0), "_startdate"))
                    Label_message.Text = str
                    Label_status01.Text = ""

                    Button_continues.Visible = True
                Else
                    ' A token that does not match closes the form with Cancel.
                    action_close()
                End If

            Else
                Label_status01.Text = "failure to obtain data. please check internet connection"
            End If


        Catch ex As Exception
            ' Any exception shows the retry link so obtain_data can be run again.
            LinkLabel_retrieve_data.Visible = True

            If (database.isDebugMode()) Then
                Label_status01.Text = ex.Message
                MsgBox(ex.Message)
            Else
                Label_status01.Text = "failure to obtain data."
            End If
        End Try
    End Sub

    ''' <summary>
    ''' OK tells the caller to start the application.
    ''' </summary>
    Sub action_continues()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cancel tells the caller not to continue.
    ''' </summary>
    Sub action_close()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()


    End Sub

    Private Sub LinkLabel_purchase_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_purchase.LinkClicked
        Try
            ' Opens the purchase page in the default browser, and any failure to start it is
            ' ignored.
            Process.Start("http://www.briroza.example/purchase.aspx")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button_continues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_continues.Click
        action_continues()
    End Sub

    Private Sub LinkLabel_activation_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_activation.LinkClicked

        show_panel_dialog(2)
        ' Shows the back link so the user can return to the starting panel, and the back handler
        ' hides it again.
        LinkLabel_back.Visible = True

    End Sub

    Private Sub LinkLabel_back_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_back.LinkClicked
        show_panel_dialog(0)
        LinkLabel_back.Visible = False


    End Sub

    Private Sub LinkLabel_prepaidkey_paste_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_prepaidkey_paste.LinkClicked
        ' The pasted clipboard text is upper-cased and trimmed; inner spaces are removed later,
        ' when the activation table is built.
        TextBox_prepaidkey.Text = My.Computer.Clipboard.GetText.ToUpper.Trim
    End Sub

    Private Sub Button_activation_done_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_activation_done.Click
        action_continues()
    End Sub

End Class
