<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eBookDetailsDialog1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button1read = New System.Windows.Forms.Button()
        Me.Button2remove = New System.Windows.Forms.Button()
        Me.Button3close = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1title = New System.Windows.Forms.Label()
        Me.Label2author = New System.Windows.Forms.Label()
        Me.TextBox1description = New System.Windows.Forms.TextBox()
        Me.GroupBox1subject = New System.Windows.Forms.GroupBox()
        Me.ComboBox1subject = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1subject.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button1read, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button2remove, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button3close, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(239, 226)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(219, 29)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'Button1read
        '
        Me.Button1read.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button1read.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1read.Location = New System.Drawing.Point(3, 3)
        Me.Button1read.Name = "Button1read"
        Me.Button1read.Size = New System.Drawing.Size(67, 23)
        Me.Button1read.TabIndex = 0
        Me.Button1read.Text = "Read"
        '
        'Button2remove
        '
        Me.Button2remove.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button2remove.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.Button2remove.Location = New System.Drawing.Point(76, 3)
        Me.Button2remove.Name = "Button2remove"
        Me.Button2remove.Size = New System.Drawing.Size(67, 23)
        Me.Button2remove.TabIndex = 1
        Me.Button2remove.Text = "Remove"
        '
        'Button3close
        '
        Me.Button3close.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button3close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3close.Location = New System.Drawing.Point(149, 3)
        Me.Button3close.Name = "Button3close"
        Me.Button3close.Size = New System.Drawing.Size(67, 23)
        Me.Button3close.TabIndex = 2
        Me.Button3close.Text = "Close"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 160)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Label1title
        '
        Me.Label1title.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label1title.Location = New System.Drawing.Point(142, 12)
        Me.Label1title.Name = "Label1title"
        Me.Label1title.Size = New System.Drawing.Size(316, 40)
        Me.Label1title.TabIndex = 4
        Me.Label1title.Text = "unknow title"
        '
        'Label2author
        '
        Me.Label2author.Location = New System.Drawing.Point(142, 54)
        Me.Label2author.Name = "Label2author"
        Me.Label2author.Size = New System.Drawing.Size(316, 18)
        Me.Label2author.TabIndex = 5
        '
        'TextBox1description
        '
        Me.TextBox1description.BackColor = System.Drawing.Color.White
        Me.TextBox1description.Location = New System.Drawing.Point(142, 76)
        Me.TextBox1description.Multiline = True
        Me.TextBox1description.Name = "TextBox1description"
        Me.TextBox1description.ReadOnly = True
        Me.TextBox1description.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1description.Size = New System.Drawing.Size(316, 96)
        Me.TextBox1description.TabIndex = 6
        '
        'GroupBox1subject
        '
        Me.GroupBox1subject.Controls.Add(Me.ComboBox1subject)
        Me.GroupBox1subject.Location = New System.Drawing.Point(12, 178)
        Me.GroupBox1subject.Name = "GroupBox1subject"
        Me.GroupBox1subject.Size = New System.Drawing.Size(446, 44)
        Me.GroupBox1subject.TabIndex = 1
        Me.GroupBox1subject.TabStop = False
        Me.GroupBox1subject.Text = "Category"
        '
        'ComboBox1subject
        '
        Me.ComboBox1subject.Dock = System.Windows.Forms.DockStyle.Top
        Me.ComboBox1subject.FormattingEnabled = True
        Me.ComboBox1subject.Items.AddRange(New Object() {"unknow", "Arts", "Biography", "Business", "Computers", "Education", "Fiction", "History", "Reference", "Science"})
        Me.ComboBox1subject.Location = New System.Drawing.Point(3, 16)
        Me.ComboBox1subject.Name = "ComboBox1subject"
        Me.ComboBox1subject.Size = New System.Drawing.Size(440, 21)
        Me.ComboBox1subject.TabIndex = 0
        '
        'eBookDetailsDialog1
        '
        Me.AcceptButton = Me.Button1read
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Button3close
        Me.ClientSize = New System.Drawing.Size(470, 267)
        Me.Controls.Add(Me.GroupBox1subject)
        Me.Controls.Add(Me.TextBox1description)
        Me.Controls.Add(Me.Label2author)
        Me.Controls.Add(Me.Label1title)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "eBookDetailsDialog1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "eBook"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1subject.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1read As System.Windows.Forms.Button
    Friend WithEvents Button2remove As System.Windows.Forms.Button
    Friend WithEvents Button3close As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1title As System.Windows.Forms.Label
    Friend WithEvents Label2author As System.Windows.Forms.Label
    Friend WithEvents TextBox1description As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1subject As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1subject As System.Windows.Forms.ComboBox
End Class
