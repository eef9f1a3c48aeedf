' Runs the trial and licensing flow and the help and purchase menu actions for the main form. A
' one-shot timer opens the startup dialog, and cancelling it starts a per-second countdown that
' shows elapsed trial time in the title bar and closes the form at the hour mark. Licence checks
' verify an XML file in the startup folder against an RSA key held in a named key container. The
' remaining handlers open dialogs or hand web addresses to the shell, swallowing any exception so
' a failed popup never interrupts the reader.
Imports System.Runtime.InteropServices
Imports System.Drawing.Text
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math
Imports System.Media
Imports System.Array
Imports System.IO.StringReader
Imports System.Windows.Input
Imports System.Management
Imports System.Xml
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography
Imports System.Xml.Schema
Imports System.Threading
Imports System.Xml.Serialization
Imports System.Data

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "timmers"

    Private Sub Timer_auth_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_auth.Tick
        ' The timer is stopped before the dialog opens because ShowDialog keeps pumping messages,
        ' so a still-running timer would tick again and stack further dialogs.
        Timer_auth.Stop()
        Timer_auth.Enabled = False
        auth_load()
    End Sub

    Sub auth_load()
        Dim demodialog As New demo_startup
        ' OK leaves the program unrestricted, Cancel starts the timed trial, and any other result
        ' does nothing.
        Select Case demodialog.ShowDialog()
            Case DialogResult.OK
            Case DialogResult.Cancel
                Load_hourly_demo()
        End Select
    End Sub
    Sub Load_hourly_demo()
        ' Enabling the timer already starts it, so Start adds nothing; the 1000 ms interval makes
        ' each tick equal one second of the displayed counter.
        Timer_demo.Enabled = True
        Timer_demo.Interval = 1000

        Timer_demo.Start()
    End Sub

    Private Sub Timer_demo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_demo.Tick
        ' Each tick adds one second to a date value, so the title shows its hour, minute and
        ' second unpadded, for example 0:5:7 after 307 ticks from a zero hour.
        demo_duration_running_seconds = demo_duration_running_seconds.AddSeconds(1)
        Me.Text = String.Format("{0} {1} {2}, 1Hour Demo {3}:{4}:{5}", My.Application.Info.Title, My.Application.Info.Version.ToString, "", _
                                        demo_duration_running_seconds.Hour, demo_duration_running_seconds.Minute, demo_duration_running_seconds.Second)
        ' The form closes on the first tick whose Hour reads 1; counting from hour 0, that is the
        ' tick after 0:59:59.
        If demo_duration_running_seconds.Hour = 1 Then
            Me.Close()
        End If
    End Sub
#End Region

#Region " function areas "

    Function WriteLog() As Boolean
        ' Licensed copies skip writing and report False, so True means the trial log was actually
        ' written.
        If Me.islicensed2 Then
            Return False
        End If
        Try
            Dim data As New DataSet("logdata")
            Dim table As New DataTable("userdata")
            Dim column As DataColumn = table.Columns.Add("DateData", System.Type.GetType("System.String"))
            column.AllowDBNull = False
            column = table.Columns.Add("Username", System.Type.GetType("System.String"))
            column.AllowDBNull = False


            Dim row As DataRow = table.NewRow
            'Add the data
            row.Item("DateData") = Microsoft.VisualBasic.DateAndTime.Today.Date
            row.Item("Username") = My.Computer.Name
            table.Rows.Add(row)

            data.Tables.Add(table)

            'Create log file
            Dim filename = "TxtReaderXpress"
            Dim userfile As String = Application.StartupPath & "\" & filename & ".tnc"
            Dim log As New StreamWriter(userfile)


            ' WriteSchema puts the table layout in front of the row, so the file can be read back
            ' into a DataSet with its column types.
            data.WriteXml(log, XmlWriteMode.WriteSchema)
            log.Close()
            Threading.Thread.Sleep(2000)
            If File.Exists(userfile) Then
                ' Hidden and read-only are applied after the writer is closed; if the file already
                ' has these attributes, the next StreamWriter open throws and the method returns
                ' False.
                File.SetAttributes(userfile, FileAttributes.Hidden Or FileAttributes.ReadOnly)
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    Function GetComputerName() As String
        Dim computer As String = ""
        Try
            ' The name is the computer's own: the user name starts with the domain for a domain
            ' account.
            computer = My.Computer.Name
        Catch ex As Exception

        End Try

        ' An empty string means the name could not be read.
        Return computer
    End Function
    Function CheckSign() As Boolean
        Dim ret As Boolean = False
        Try
            ' Any failure, such as a missing file, malformed XML or VerifyXml throwing for zero or
            ' several signatures, lands in the Catch and yields False.
            Dim s As String = Application.StartupPath & "\purchaser.xml"
            Dim cspParams As New CspParameters()
            cspParams.KeyContainerName = "XML_DSIG_RSA_KEY_BRIROZA_NET"

            ' Open the RSA key stored in the container.
            Dim rsaKey As New RSACryptoServiceProvider(cspParams)

            Dim xmlDoc As New XmlDocument
            ' Whitespace must be kept exactly as signed, because dropping it changes the canonical
            ' form and the signature check fails.
            xmlDoc.PreserveWhitespace = True
            xmlDoc.Load(s)

            ' Verify the signature of the signed XML.

            Dim bl = VerifyXml(xmlDoc, rsaKey)
            If bl Then
                ret = True
                ' Exit Try jumps past the Catch to the Return with ret already True.
                Exit Try
            Else
                ret = False
            End If
        Catch ex As Exception
            ret = False
        End Try

        Return ret

    End Function
    Public Function VerifyXml(ByVal Doc As XmlDocument, ByVal Key As RSA) As Boolean

        ' Check arguments.
        If Doc Is Nothing Then
            ' The argument name becomes the exception message, not ParamName.
            Throw New ArgumentException("Doc")
        End If
        If Key Is Nothing Then
            Throw New ArgumentException("Key")
        End If

        ' GetElementsByTagName matches the qualified name, so a prefixed element such as
        ' ds:Signature is not counted.
        Dim signedXml As New SignedXml(Doc)

        ' Find the "Signature" node and create a new
        ' XmlNodeList object.
        Dim nodeList As XmlNodeList = Doc.GetElementsByTagName("Signature")

        ' Throw an exception if no signature was found.
        If nodeList.Count <= 0 Then
            Throw New CryptographicException("Verification failed: No Signature was found in the document.")
        End If

        ' Only one signature is supported for
        ' the entire XML document.  Throw an exception 
        ' if more than one signature was found.
        If nodeList.Count >= 2 Then
            Throw New CryptographicException("Verification failed: More that one signature was found for the document.")
        End If

        ' Load the first <signature> node.  
        signedXml.LoadXml(CType(nodeList(0), XmlElement))

        ' Check the signature and return the result.
        Return signedXml.CheckSignature(Key)
    End Function

    Sub FuckYouGetAOriginalPayVersion()
        Try
            Dim one As String = "what? you can not pay usd 50.00 to buy this version. Fuck You Ass Hole."
            Dim two As String = "money have to come in some way, if not this project is going to closed."
        Catch ex As Exception

        End Try

    End Sub
#End Region
    Sub Shareit30()
        Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Any error while building or showing the dialog is swallowed, so the caller gets no message
    ''' and no exception.
    ''' </summary>
    Sub ShowMessage(ByVal txt As String, Optional ByVal msgtitle As String = "")
        Try
            Dim emsgbox As New ErrorDialog1
            emsgbox.Show(txt, msgtitle)

        Catch ex As Exception


        End Try

    End Sub

    Sub closenow()
        Try
            ' Exiting the application closes every open form, which raises Form1_FormClosing and
            ' stops speech recognition.
            Application.Exit()
        Catch ex As Exception
        End Try

    End Sub


    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim popup As New DemoRegisterDialog1
            popup.Show()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Try
            Dim aboutpop As New AboutBox1
            ' Modal, so the main form waits until the box is closed.
            aboutpop.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start("https://secure.shareit.com/shareit/checkout.html?productid=YOUR_PRODUCT_ID&language=English")
        Catch ex As Exception
        End Try

    End Sub
    Private Sub BuyNowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyNowToolStripMenuItem.Click
        Try
            Dim licencepop As New LicenceDialog1
            ' Shown modally, so the main form waits until the licence dialog is closed.
            licencepop.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripButton9BuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start("https://secure.shareit.com/shareit/cart.html?PRODUCT[YOUR_PRODUCT_ID]=1")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start("http://www.readerhelp.example/walkthrough_tableofcontents.aspx#TxtReaderXpress")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub HowToUseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HowToUseToolStripMenuItem.Click
        Try
            ' Process.Start hands the address to the shell's default browser; a failure to launch
            ' is silently ignored.
            Process.Start("http://www.readerhelp.example/walkthrough_tableofcontents.aspx#TxtReaderXpress")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SupporForumsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Process.Start("http://forums.readerhelp.example")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CheckForUpdatedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim check4updated As New CheckForUpdated
            check4updated.Show()
        Catch ex As Exception
        End Try
    End Sub
    Private Function createTabPageButton() As Boolean
        Try
            btnTabPage1 = New Button()
            With btnTabPage1
                ' Parent is set first because the Location below is measured from the parent's
                ' width.
                .Parent = Me.Panel1Center
                .BringToFront()
                .Size = New Point(24, 20)
                .ImageList = Me.ImageList1
                .ImageIndex = 0
                .TextAlign = System.Drawing.ContentAlignment.TopCenter
                ' The 24-pixel button starts 30 pixels from the right edge, leaving a 6-pixel
                ' margin: in a 400-pixel panel it spans x 370 to 394.
                .Location = New System.Drawing.Point(.Parent.Width - 30, 3)
                .Show()

            End With
            ' True means the field now refers to a new button; a failure leaves False and whatever
            ' the field held before.
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        Try

        Catch ex As Exception

        End Try
        Try
            ' Any error from stopping recognition is swallowed, so the form still closes.
            SpeechRecognitionDotNetStop()
        Catch ex As Exception

        End Try


    End Sub


    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' KeyData includes modifier keys, so Shift+Insert or Ctrl+Escape do not match; keys
            ' pressed in child controls reach this handler only when the form's KeyPreview is on.
            If (e.KeyData = System.Windows.Forms.Keys.Insert Or e.KeyData = Keys.Escape) AndAlso FlowLayoutPanel1.Visible = True Then
                AutoCompleteInsert()
            End If
        Catch ex As Exception
        End Try

    End Sub


End Class
