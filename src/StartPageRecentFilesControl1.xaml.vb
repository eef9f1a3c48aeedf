Imports System
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class StartPageRecentFilesControl1
    Inherits System.Windows.Controls.UserControl

    ''' <summary>
    ''' InitializeComponent builds the XAML tree, so GroupBox1 and DockPanel1 exist only after this
    ''' call.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
