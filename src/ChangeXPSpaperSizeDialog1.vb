''' <summary>
''' A modal dialog that lets the user pick a page width and height, starting from values the caller
''' passes in through paperwidth and paperheight. On load, the combo box is filled with "Original"
''' and several standard sizes, and its first entry is selected. Picking an entry writes that size
''' into the two text boxes. On losing focus, a box below 500 is reset to the caller's value.
''' Button1 swaps the two boxes. OK closes with DialogResult.OK only when both boxes are numeric,
''' after which the caller reads Getwidth and Getheight.
''' </summary>
Public Class ChangeXPSpaperSizeDialog1
    ''' <summary>
    ''' The caller's original width, kept as text; the Integer 0 initialiser leaves it as "0" until
    ''' paperwidth is set.
    ''' </summary>
    Dim setpaperwidth As String = 0
    Dim setpaperheight As String = 0

    ' divisions are just standard paper sizes with their paper widths and heights.
    Protected Structure Divisions
        Private divWidth As String
        Private divHeight As String
        Private divpapersize As String

        ''' <summary>
        ''' Numeric arguments passed here are converted implicitly to text, so 842 is stored as
        ''' "842".
        ''' </summary>
        Sub New(ByVal papersize As String, ByVal Width As String, ByVal Height As String)
            divpapersize = papersize
            divWidth = Width
            divHeight = Height
        End Sub
        Public ReadOnly Property getpapersize() As String
            Get
                Return divpapersize
            End Get
        End Property
        Public ReadOnly Property getdivWidth() As String
            Get
                Return divWidth
            End Get
        End Property
        Public ReadOnly Property getdivHeight() As String
            Get
                Return divHeight
            End Get
        End Property
    End Structure

    ''' <summary>
    ''' Set this before the dialog is shown, because Load copies it into the width box, and
    ''' "Original" and the width LostFocus check fall back to it.
    ''' </summary>
    WriteOnly Property paperwidth() As String
        Set(ByVal value As String)
            setpaperwidth = value
        End Set
    End Property

    ''' <summary>
    ''' The box text is converted to Integer on read, so the caller should read this only after OK,
    ''' which is taken only when both boxes hold numbers.
    ''' </summary>
    ReadOnly Property Getwidth() As Integer
        Get
            Return Me.TextBox1width.Text
        End Get
    End Property

    ReadOnly Property Getheight() As Integer
        Get
            Return Me.TextBox1height.Text
        End Get
    End Property

    WriteOnly Property paperheight() As String
        Set(ByVal value As String)
            setpaperheight = value
        End Set
    End Property


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Getwidth and Getheight convert the box text to Integer, so OK is taken only with numbers.
        If Not IsNumeric(Me.TextBox1width.Text) OrElse Not IsNumeric(Me.TextBox1height.Text) Then
            MsgBox("The width and height must be numbers.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' Closing with OK hands control back to the ShowDialog caller, which can then read
        ' Getwidth and Getheight.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub ChangeXPSpaperSizeDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            With Me.ComboBox1
                .Items.Add("Original")
                .Items.Add("A0")
                .Items.Add("A1")
                .Items.Add("A2")
                .Items.Add("A3")
                .Items.Add("A4")
                .Items.Add("B0")
                .Items.Add("B1")
            End With
            ' Setting index 0 raises SelectedIndexChanged, which fills both boxes from the
            ' caller's values through the "Original" branch before the two lines below set them
            ' again.
            If Me.ComboBox1.Items.Count > 0 Then
                Me.ComboBox1.SelectedIndex = 0
            End If

            TextBox1height.Text = setpaperheight
            TextBox1width.Text = setpaperwidth
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' The item's text picks the branch, and each branch writes height then width; choosing
            ' "A3" sets height to "1190" and width to "842".
            Dim paper As String = Me.ComboBox1.Items(Me.ComboBox1.SelectedIndex).ToString
            If paper = "Original" Then
                Dim paperd As New Divisions("A0", setpaperwidth, setpaperheight)
                Me.TextBox1height.Text = paperd.getdivHeight
                Me.TextBox1width.Text = paperd.getdivWidth
            ElseIf paper = "A0" Then
                Dim paperd As New Divisions("A0", 2384, 3370)
                Me.TextBox1height.Text = paperd.getdivHeight
                Me.TextBox1width.Text = paperd.getdivWidth
            ElseIf paper = "A1" Then
                Dim paperd As New Divisions("A1", 1684, 2384)
                Me.TextBox1height.Text = paperd.getdivHeight
                Me.TextBox1width.Text = paperd.getdivWidth
            ElseIf paper = "A2" Then

                Dim paperd As New Divisions("A2", 1190, 1684)
                Me.TextBox1height.Text = paperd.getdivHeight
                Me.TextBox1width.Text = paperd.getdivWidth
            ElseIf paper = "A3" Then

                Dim paperd As New Divisions("A3", 842, 1190)
                Me.TextBox1height.Text = paperd.getdivHeight
                Me.TextBox1width.Text = paperd.getdivWidth
            ElseIf paper = "A4" Then

                Dim paperd As New Divisions("A4", 595, 842)
                Me.TextBox1height.Text = paperd.getdivHeight
                Me.TextBox1width.Text = paperd.getdivWidth
            ElseIf paper = "B0" Then

                Dim paperd As New Divisions("A4", 2835, 4008)
                Me.TextBox1height.Text = paperd.getdivHeight
                Me.TextBox1width.Text = paperd.getdivWidth
            ElseIf paper = "B1" Then

                Dim paperd As New Divisions("A4", 2004, 2835)
                Me.TextBox1height.Text = paperd.getdivHeight
                Me.TextBox1width.Text = paperd.getdivWidth

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A height below 500 reverts to the caller's value, so typing 300 restores setpaperheight;
    ''' non-numeric text makes CDbl throw, the catch ignores it and the text stays.
    ''' </summary>
    Private Sub TextBox1height_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1height.LostFocus
        Try
            If CDbl(Me.TextBox1height.Text) < 500 Then
                Me.TextBox1height.Text = setpaperheight
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The same 500 floor applies to width, so A4's 595 is kept, while 450 reverts to
    ''' setpaperwidth.
    ''' </summary>
    Private Sub TextBox1width_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1width.LostFocus
        Try
            If CDbl(Me.TextBox1width.Text) < 500 Then
                Me.TextBox1width.Text = setpaperwidth
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both texts are read before either is written, so the swap is lossless: width 595 and height
    ''' 842 become width 842 and height 595.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim width As String = Me.TextBox1width.Text
            Dim height As String = Me.TextBox1height.Text

            Me.TextBox1width.Text = height
            Me.TextBox1height.Text = width
        Catch ex As Exception

        End Try
    End Sub

End Class
