''' <summary>
''' Registers the trial copy with the demo registration service; an accepted registration is
''' kept in RegeditClass1's DemoRegister setting.
''' </summary>
Public Class DemoRegisterDialog1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim svc As New TxtReaderXpress.briroza.net.demoregister.OnlineDemoregister.trx_demoregisterV4
            ' isbuy is the text "True" or "False", depending on whether the activation property
            ' equals "isActivate".
            Dim isbuy As String = (My.Application.MyApplicationActivateProperty = "isActivate").ToString
            ' The adapter address found for this computer name is sent without its colons, along
            ' with user, machine, version, region, OS and licence details and the two typed
            ' fields.
            Dim answer As String = svc.AddDomeRegister(GetMacAddressClass.GetMacAddress_ByComputer_name(My.Computer.Name).Replace(":", ""), _
                My.User.Name, My.Computer.Name, My.Application.Info.Version.ToString, isbuy, TextBox2Email.Text.Trim, _
                Globalization.RegionInfo.CurrentRegion.EnglishName, Environment.OSVersion.ToString, My.Application.m_setuserlicensed, _
                My.Application.setusername, My.Application.LicenceValue("count"), TextBox1Name.Text.Trim)
            ' Prefixing "" turns a Nothing answer into an empty string. Only "valid", in any
            ' letter case and with spaces trimmed, counts as accepted, and any other text is shown
            ' as the reason for refusal.
            If ("" & answer).Trim.ToLower = "valid" Then
                RegeditClass1.RegeditAddRegeditSetting()
                Label3Status.Text = "Thank you, the trial version is registered."
            Else
                Label3Status.Text = "The registration was refused: " & answer
            End If
        Catch ex As Exception
            Label3Status.Text = "The registration failed: " & ex.Message
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
