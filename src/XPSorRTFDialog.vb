''' <summary>
''' A modal form lets the user pick the target format for a conversion. The caller passes the source
''' file path through SetDocType and a prompt through SetMessage, shows the dialog, then reads
''' GetTheConvertFormat. Each radio button's CheckedChanged handler overwrites the shared
''' TheConvertFormat field when its button becomes checked. OK and Cancel only set DialogResult and
''' close.
''' </summary>
Public Class XPSorRTFDialog

    Public WriteOnly Property SetDocType() As String
        Set(ByVal value As String)
            '// based on document type , it will set convert default format.
            '// cause rtf could be converted to xps, so we need to check out wheter doctype equals rtf.
            Dim extension As String = System.IO.Path.GetExtension(value)
            ' A name like "notes.DOCX" lowercases to ".docx" and checks RadioButton3, while an
            ' empty or any other extension falls to Case Else.
            Select Case extension.ToLower
                Case ".docx"
                    RadioButton3.Checked = True

                Case Else
                    RadioButton1.Checked = True
                    ' For any source other than .docx, the .docx target is disabled, which leaves
                    ' only the .xps and .rtf choices.
                    RadioButton3.Enabled = False

            End Select


        End Set
    End Property
    Public WriteOnly Property SetMessage() As String
        Set(ByVal value As String)
            Label1.Text = value
        End Set
    End Property


    ''' <summary>
    ''' This is read through GetTheConvertFormat, and only the radio handlers below change it.
    ''' </summary>
    Dim TheConvertFormat As String = ".xps"
    Public ReadOnly Property GetTheConvertFormat As String

        Get
            Return TheConvertFormat
        End Get
    End Property


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

        If RadioButton1.Checked = True Then
            TheConvertFormat = ".xps"
        End If

    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            TheConvertFormat = ".rtf"
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            TheConvertFormat = ".docx"
        End If
    End Sub
End Class
