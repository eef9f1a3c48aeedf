<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class demo_startup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(demo_startup))
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SplitContainer_bg = New System.Windows.Forms.SplitContainer()
        Me.Label_appname = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.CheckBox_agree01 = New System.Windows.Forms.CheckBox()
        Me.Label1_title2 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button_continues = New System.Windows.Forms.Button()
        Me.Label_message = New System.Windows.Forms.Label()
        Me.Label_status01 = New System.Windows.Forms.Label()
        Me.LinkLabel_retrieve_data = New System.Windows.Forms.LinkLabel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_activation_done = New System.Windows.Forms.Button()
        Me.Label_status_activation = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel_activation_now = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel_prepaidkey_paste = New System.Windows.Forms.LinkLabel()
        Me.TextBox_prepaidkey = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LinkLabel_purchase = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_activation = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_back = New System.Windows.Forms.LinkLabel()
        CType(Me.SplitContainer_bg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_bg.Panel1.SuspendLayout()
        Me.SplitContainer_bg.Panel2.SuspendLayout()
        Me.SplitContainer_bg.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(568, 345)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'SplitContainer_bg
        '
        Me.SplitContainer_bg.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer_bg.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer_bg.IsSplitterFixed = True
        Me.SplitContainer_bg.Location = New System.Drawing.Point(8, 8)
        Me.SplitContainer_bg.Name = "SplitContainer_bg"
        Me.SplitContainer_bg.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_bg.Panel1
        '
        Me.SplitContainer_bg.Panel1.Controls.Add(Me.Label_appname)
        '
        'SplitContainer_bg.Panel2
        '
        Me.SplitContainer_bg.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer_bg.Size = New System.Drawing.Size(637, 295)
        Me.SplitContainer_bg.SplitterDistance = 49
        Me.SplitContainer_bg.SplitterWidth = 1
        Me.SplitContainer_bg.TabIndex = 2
        '
        'Label_appname
        '
        Me.Label_appname.AutoSize = True
        Me.Label_appname.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_appname.Location = New System.Drawing.Point(4, 9)
        Me.Label_appname.Name = "Label_appname"
        Me.Label_appname.Size = New System.Drawing.Size(71, 25)
        Me.Label_appname.TabIndex = 0
        Me.Label_appname.Text = "Label2"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(637, 245)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(629, 219)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.RichTextBox1)
        Me.Panel1.Controls.Add(Me.CheckBox_agree01)
        Me.Panel1.Controls.Add(Me.Label1_title2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(10)
        Me.Panel1.Size = New System.Drawing.Size(623, 213)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.Location = New System.Drawing.Point(416, 176)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 23)
        Me.Label1.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(10, 181)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(251, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Note : Proxy use Internet Explorer (IE) proxy settings"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(10, 35)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(603, 135)
        Me.RichTextBox1.TabIndex = 2
        Me.RichTextBox1.Text = resources.GetString("RichTextBox1.Text")
        '
        'CheckBox_agree01
        '
        Me.CheckBox_agree01.AutoSize = True
        Me.CheckBox_agree01.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_agree01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CheckBox_agree01.Location = New System.Drawing.Point(453, 178)
        Me.CheckBox_agree01.Name = "CheckBox_agree01"
        Me.CheckBox_agree01.Size = New System.Drawing.Size(95, 21)
        Me.CheckBox_agree01.TabIndex = 1
        Me.CheckBox_agree01.Text = "I am Agree"
        Me.CheckBox_agree01.UseVisualStyleBackColor = True
        '
        'Label1_title2
        '
        Me.Label1_title2.AutoSize = True
        Me.Label1_title2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1_title2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_title2.ForeColor = System.Drawing.Color.Navy
        Me.Label1_title2.Location = New System.Drawing.Point(10, 10)
        Me.Label1_title2.Name = "Label1_title2"
        Me.Label1_title2.Padding = New System.Windows.Forms.Padding(0, 5, 5, 5)
        Me.Label1_title2.Size = New System.Drawing.Size(464, 25)
        Me.Label1_title2.TabIndex = 0
        Me.Label1_title2.Text = "is trying to retrieve data from server before continue. Request an internet conne" & _
            "ction"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(629, 219)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Button_continues)
        Me.Panel2.Controls.Add(Me.Label_message)
        Me.Panel2.Controls.Add(Me.Label_status01)
        Me.Panel2.Controls.Add(Me.LinkLabel_retrieve_data)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(623, 213)
        Me.Panel2.TabIndex = 1
        '
        'Button_continues
        '
        Me.Button_continues.Location = New System.Drawing.Point(424, 178)
        Me.Button_continues.Name = "Button_continues"
        Me.Button_continues.Size = New System.Drawing.Size(187, 23)
        Me.Button_continues.TabIndex = 3
        Me.Button_continues.Text = "start using this application"
        Me.Button_continues.UseVisualStyleBackColor = True
        Me.Button_continues.Visible = False
        '
        'Label_message
        '
        Me.Label_message.Location = New System.Drawing.Point(13, 27)
        Me.Label_message.Name = "Label_message"
        Me.Label_message.Size = New System.Drawing.Size(598, 75)
        Me.Label_message.TabIndex = 2
        Me.Label_message.Text = ".."
        '
        'Label_status01
        '
        Me.Label_status01.Location = New System.Drawing.Point(13, 129)
        Me.Label_status01.Name = "Label_status01"
        Me.Label_status01.Size = New System.Drawing.Size(379, 72)
        Me.Label_status01.TabIndex = 1
        Me.Label_status01.Text = "connecting to server .."
        '
        'LinkLabel_retrieve_data
        '
        Me.LinkLabel_retrieve_data.AutoSize = True
        Me.LinkLabel_retrieve_data.Location = New System.Drawing.Point(496, 14)
        Me.LinkLabel_retrieve_data.Name = "LinkLabel_retrieve_data"
        Me.LinkLabel_retrieve_data.Size = New System.Drawing.Size(109, 13)
        Me.LinkLabel_retrieve_data.TabIndex = 0
        Me.LinkLabel_retrieve_data.TabStop = True
        Me.LinkLabel_retrieve_data.Text = "try retrieve data again"
        Me.LinkLabel_retrieve_data.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(629, 219)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(8)
        Me.Panel3.Size = New System.Drawing.Size(623, 213)
        Me.Panel3.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button_activation_done)
        Me.GroupBox1.Controls.Add(Me.Label_status_activation)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.LinkLabel_activation_now)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(8)
        Me.GroupBox1.Size = New System.Drawing.Size(607, 197)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Activation"
        '
        'Button_activation_done
        '
        Me.Button_activation_done.Location = New System.Drawing.Point(441, 143)
        Me.Button_activation_done.Name = "Button_activation_done"
        Me.Button_activation_done.Size = New System.Drawing.Size(155, 23)
        Me.Button_activation_done.TabIndex = 7
        Me.Button_activation_done.Text = "Continue and Enjoy"
        Me.Button_activation_done.UseVisualStyleBackColor = True
        Me.Button_activation_done.Visible = False
        '
        'Label_status_activation
        '
        Me.Label_status_activation.Location = New System.Drawing.Point(11, 102)
        Me.Label_status_activation.Name = "Label_status_activation"
        Me.Label_status_activation.Size = New System.Drawing.Size(585, 39)
        Me.Label_status_activation.TabIndex = 6
        Me.Label_status_activation.Text = ".."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(11, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(293, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Note : One prepaid key can activate one time activation only"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(11, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(251, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Note : Proxy use Internet Explorer (IE) proxy settings"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(11, 163)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Note : Request an internet connection"
        '
        'LinkLabel_activation_now
        '
        Me.LinkLabel_activation_now.AutoSize = True
        Me.LinkLabel_activation_now.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_activation_now.Image = CType(resources.GetObject("LinkLabel_activation_now.Image"), System.Drawing.Image)
        Me.LinkLabel_activation_now.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel_activation_now.LinkArea = New System.Windows.Forms.LinkArea(6, 18)
        Me.LinkLabel_activation_now.Location = New System.Drawing.Point(493, 169)
        Me.LinkLabel_activation_now.Name = "LinkLabel_activation_now"
        Me.LinkLabel_activation_now.Size = New System.Drawing.Size(103, 20)
        Me.LinkLabel_activation_now.TabIndex = 1
        Me.LinkLabel_activation_now.TabStop = True
        Me.LinkLabel_activation_now.Text = "      activate now"
        Me.LinkLabel_activation_now.UseCompatibleTextRendering = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LinkLabel_prepaidkey_paste)
        Me.GroupBox2.Controls.Add(Me.TextBox_prepaidkey)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(8, 21)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(591, 78)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Prepaid Activation Key"
        '
        'LinkLabel_prepaidkey_paste
        '
        Me.LinkLabel_prepaidkey_paste.AutoSize = True
        Me.LinkLabel_prepaidkey_paste.Location = New System.Drawing.Point(538, 54)
        Me.LinkLabel_prepaidkey_paste.Name = "LinkLabel_prepaidkey_paste"
        Me.LinkLabel_prepaidkey_paste.Size = New System.Drawing.Size(33, 13)
        Me.LinkLabel_prepaidkey_paste.TabIndex = 1
        Me.LinkLabel_prepaidkey_paste.TabStop = True
        Me.LinkLabel_prepaidkey_paste.Text = "paste"
        '
        'TextBox_prepaidkey
        '
        Me.TextBox_prepaidkey.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_prepaidkey.Location = New System.Drawing.Point(19, 19)
        Me.TextBox_prepaidkey.Name = "TextBox_prepaidkey"
        Me.TextBox_prepaidkey.Size = New System.Drawing.Size(552, 32)
        Me.TextBox_prepaidkey.TabIndex = 0
        Me.TextBox_prepaidkey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(629, 219)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(623, 213)
        Me.Panel4.TabIndex = 2
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(629, 219)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(623, 213)
        Me.Panel5.TabIndex = 2
        '
        'LinkLabel_purchase
        '
        Me.LinkLabel_purchase.AutoSize = True
        Me.LinkLabel_purchase.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel_purchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_purchase.Image = CType(resources.GetObject("LinkLabel_purchase.Image"), System.Drawing.Image)
        Me.LinkLabel_purchase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel_purchase.LinkArea = New System.Windows.Forms.LinkArea(6, 84)
        Me.LinkLabel_purchase.Location = New System.Drawing.Point(15, 323)
        Me.LinkLabel_purchase.Name = "LinkLabel_purchase"
        Me.LinkLabel_purchase.Size = New System.Drawing.Size(323, 20)
        Me.LinkLabel_purchase.TabIndex = 3
        Me.LinkLabel_purchase.TabStop = True
        Me.LinkLabel_purchase.Text = "      Purchase a prepaid key now to activate this copy"
        Me.LinkLabel_purchase.UseCompatibleTextRendering = True
        '
        'LinkLabel_activation
        '
        Me.LinkLabel_activation.AutoSize = True
        Me.LinkLabel_activation.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_activation.Image = CType(resources.GetObject("LinkLabel_activation.Image"), System.Drawing.Image)
        Me.LinkLabel_activation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel_activation.LinkArea = New System.Windows.Forms.LinkArea(6, 10)
        Me.LinkLabel_activation.Location = New System.Drawing.Point(15, 348)
        Me.LinkLabel_activation.Name = "LinkLabel_activation"
        Me.LinkLabel_activation.Size = New System.Drawing.Size(87, 20)
        Me.LinkLabel_activation.TabIndex = 4
        Me.LinkLabel_activation.TabStop = True
        Me.LinkLabel_activation.Text = "      Activation"
        Me.LinkLabel_activation.UseCompatibleTextRendering = True
        '
        'LinkLabel_back
        '
        Me.LinkLabel_back.AutoSize = True
        Me.LinkLabel_back.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_back.Location = New System.Drawing.Point(118, 346)
        Me.LinkLabel_back.Name = "LinkLabel_back"
        Me.LinkLabel_back.Size = New System.Drawing.Size(38, 17)
        Me.LinkLabel_back.TabIndex = 5
        Me.LinkLabel_back.TabStop = True
        Me.LinkLabel_back.Text = "back"
        Me.LinkLabel_back.Visible = False
        '
        'demo_startup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.blue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(653, 386)
        Me.ControlBox = False
        Me.Controls.Add(Me.LinkLabel_back)
        Me.Controls.Add(Me.LinkLabel_activation)
        Me.Controls.Add(Me.LinkLabel_purchase)
        Me.Controls.Add(Me.SplitContainer_bg)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "demo_startup"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Welcome"
        Me.TopMost = True
        Me.SplitContainer_bg.Panel1.ResumeLayout(False)
        Me.SplitContainer_bg.Panel1.PerformLayout()
        Me.SplitContainer_bg.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer_bg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_bg.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents SplitContainer_bg As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1_title2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_agree01 As System.Windows.Forms.CheckBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents LinkLabel_purchase As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label_appname As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_retrieve_data As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_activation As System.Windows.Forms.LinkLabel
    Friend WithEvents Label_status01 As System.Windows.Forms.Label
    Friend WithEvents Label_message As System.Windows.Forms.Label
    Friend WithEvents Button_continues As System.Windows.Forms.Button
    Friend WithEvents LinkLabel_back As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_prepaidkey As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel_prepaidkey_paste As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_activation_now As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_status_activation As System.Windows.Forms.Label
    Friend WithEvents Button_activation_done As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
