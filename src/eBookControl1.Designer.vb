<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class eBookControl1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1title = New System.Windows.Forms.Label()
        Me.Label2Description = New System.Windows.Forms.Label()
        Me.Button1Delete = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label1title
        '
        Me.Label1title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1title.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1title.Location = New System.Drawing.Point(3, 3)
        Me.Label1title.Name = "Label1title"
        Me.Label1title.Size = New System.Drawing.Size(301, 18)
        Me.Label1title.TabIndex = 0
        Me.Label1title.Text = "title"
        '
        'Label2Description
        '
        Me.Label2Description.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2Description.ForeColor = System.Drawing.Color.DimGray
        Me.Label2Description.Location = New System.Drawing.Point(3, 21)
        Me.Label2Description.Name = "Label2Description"
        Me.Label2Description.Size = New System.Drawing.Size(301, 38)
        Me.Label2Description.TabIndex = 1
        '
        'Button1Delete
        '
        Me.Button1Delete.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1Delete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1Delete.FlatAppearance.BorderSize = 0
        Me.Button1Delete.Location = New System.Drawing.Point(304, 3)
        Me.Button1Delete.Name = "Button1Delete"
        Me.Button1Delete.Size = New System.Drawing.Size(24, 56)
        Me.Button1Delete.TabIndex = 2
        Me.Button1Delete.Text = "X"
        Me.ToolTip1.SetToolTip(Me.Button1Delete, "Delete")
        '
        'eBookControl1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.Label2Description)
        Me.Controls.Add(Me.Label1title)
        Me.Controls.Add(Me.Button1Delete)
        Me.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Name = "eBookControl1"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Size = New System.Drawing.Size(333, 64)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1title As System.Windows.Forms.Label
    Friend WithEvents Label2Description As System.Windows.Forms.Label
    Friend WithEvents Button1Delete As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
