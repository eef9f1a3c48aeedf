Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography


Imports System.Net.NetworkInformation

Public Class ActivationForm2

    Dim networkstate As String = "No Internet Connection"

    ''' <summary>
    ''' Holds the wizard step shown, from 1 to 3, which Back and Next switch on.
    ''' </summary>
    Dim currentstate As Integer = 1
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Dim trysubmitcount As Integer = 0
    Private Sub ActivationForm2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Overrides the designer's 1031 x 444 client size.
        Me.Height = 472
        Me.Width = 650

        Timer1.Start()

        Dim test = My.Application.MyApplicationActivateProperty


        If (test = "isActivate") Then

            setGenuine()

        Else

            setDefault()



        End If

        Try
            Dim userid As String() = My.User.Name.Split("\"c)
            TextBox1Clientname.Text = userid(1).Trim.ToString

        Catch ex As Exception

        End Try

        Try

            TextBox1Snkey.Text = My.Application.m_setuserlicensed

        Catch ex As Exception

        End Try


    End Sub

    Sub setDefault()

        Button1.Enabled = False




        ' All panels fill the same area, and only Panel1 starts visible.
        Panel1.Dock = DockStyle.Fill
        Panel2.Dock = DockStyle.Fill
        Panel2.Visible = False
        Panel3.Dock = DockStyle.Fill
        Panel3.Visible = False
        Panel4.Dock = DockStyle.Fill
        Panel4.Visible = False

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Label3InternetConnection.Text = networkstate

        Try
            ' The ping runs off the UI thread so its 1000 ms timeout never freezes the form. As a
            ' background thread, it doesn't keep the process alive after closing.
            Dim Oops As New Threading.Thread(AddressOf GetToHome)
            Oops.IsBackground = True
            Oops.Start()
        Catch ex As Exception

        End Try

    End Sub


    Sub GetToHome()
        Try

            If My.Computer.Network.Ping("www.briroza.net", "1000") Then
                networkstate = "Internet Connection"

            Else
                networkstate = "No Internet Connection"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        TextBox1Snkey.Text = My.Computer.Clipboard.GetText

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Select Case currentstate

            Case 1


            Case 2

                Panel1.Visible = True

                Panel2.Visible = False
                Button1.Enabled = False


                currentstate = 1
            Case 3
                Panel2.Visible = True

                Panel3.Visible = False
                Button2.Enabled = True

                currentstate = 2
                RichTextBox3.Text = ""
        End Select
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Select Case currentstate

            Case 1

                Panel1.Visible = False

                Panel2.Visible = True
                Button1.Enabled = True

                currentstate = 2
            Case 2
                ' A key that is blank after trimming never reaches step 3.
                If TextBox1Snkey.Text.Trim.Length > 0 Then
                    Panel2.Visible = False
                    Panel3.Visible = True
                    Button1.Enabled = True
                    Button2.Enabled = False
                    currentstate = 3
                    RichTextBox3.Text = "You are ready to submit the License Key to activate the product via the Internet. Please press the submit button below :"
                    RichTextBox3.Text += Chr(13) + Chr(10) + Chr(13) + Chr(10) + "License Key:" + Chr(13) + Chr(10) + TextBox1Snkey.Text
                Else
                    MsgBox("Invalid License Key. Please copy and paste the License Key exactly as received in the purchase confirmation email.", MsgBoxStyle.Information)

                End If


            Case 3

        End Select
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Try
            ' With the default Maximum of 100 and Step 1, the value runs 1 to 99 and wraps. At one
            ' step per 500 ms tick, a cycle takes about 50 s.
            If ProgressBar1.Value = 99 Then
                ProgressBar1.Value = 0
            End If

            ProgressBar1.PerformStep()

        Catch ex As Exception

        End Try
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Submit checks the label, not a live ping. Timer1 copies networkstate into the label
        ' every 3000 ms, so the status can be about 3 s old.
        If Label3InternetConnection.Text = "Internet Connection" Then

            Timer2.Start()
            ProgressBar1.Visible = True
            go_submit()

        Else
            MsgBox("No Internet Connection", MsgBoxStyle.Information)
        End If

    End Sub

    Sub go_submit()
        Try
            Dim temp As String

            Dim snck As String = TextBox1Snkey.Text.Trim
            ' Only the key is normalised, to lower case with every space removed. For example, "
            ' AB 12 cd " is sent as "ab12cd". The name is only trimmed.
            temp = My.Application.SubmitLicense(snck.ToLower().Replace(" ", "").Trim(), TextBox1Clientname.Text.Trim())

            Select Case temp
                Case "error"

                    ' An "error" result resubmits at once by recursion. The counter starts at 0,
                    ' so there are up to 16 calls in all before the message shows. Resetting it to
                    ' 0 gives the next click 15 retries again.
                    If Not trysubmitcount = 15 Then
                        trysubmitcount += 1
                        go_submit()

                    Else

                        RichTextBox3.Text = "Sorry, the License Key is invalid.. Please try submit again. if problem still present, please update to latest version. or double check the License Key." + "Please copy and paste the License Key exactly as received in the purchase confirmation email."

                        trysubmitcount = 0
                    End If

                Case "blacklisted"

                    RichTextBox3.Text = "Sorry, the License Key is invalid and black listed."

                Case "tryagain"

                    RichTextBox3.Text = "Please try again. Please copy and paste the License Key exactly as received in the purchase confirmation email."

                Case "valid"

                    setGenuine()

                    MsgBox("Please restart the program!", MsgBoxStyle.Information, "License Key is valid")
                    Me.Close()

                Case Else

            End Select

            ' A result starting with "error:" matches no Case. Its text is appended to whatever
            ' RichTextBox3 already holds.
            If temp.StartsWith("error:") Then
                RichTextBox3.Text += " " + temp.ToString
            End If

        Catch ex As Exception

        End Try

        Timer2.Stop()
        ProgressBar1.Visible = False
    End Sub

    Sub setGenuine()
        Try

            Panel1.Visible = False
            Panel2.Visible = False
            Panel3.Visible = False
            Panel4.Dock = DockStyle.Fill
            Panel4.Visible = True
            Button1.Enabled = False
            Button2.Enabled = False


            ' If any of these calls throws, the remaining labels keep their designer text.
            Label6.Text = "Date : " + My.Application.getlicenseddate
            Label7.Text = ".NET Framework : " + Environment.Version.ToString
            Label8.Text = "Licensed to : " + My.Application.setusername
            Label9.Text = "TxtReaderXpress " + String.Format("Version {0}.{1}", My.Application.Info.Version.Major.ToString(), My.Application.Info.Version.Minor.ToString()) + Chr(13) + Chr(10) + Chr(13) + Chr(10)
        Catch ex As Exception

        End Try

    End Sub

End Class
