' Shows one clickable page entry, a title inside a group box, and reports clicks and hovers to the
' host through events. The host fills it through write-only properties. A click raises GotoPage
' with the stored source and group id. Hovering raises events that carry the title text.
Imports System.Windows.Media
Imports System.Windows.Media.Color
Public Class ePubPageUserControl1
    Public Event GotoPage(ByVal src As String, ByVal pageis As String)
    Public Event epubpagemousein(ByVal texts As String, ByVal src As String)
    Public Event epubpagemouseout(ByVal texts As String)
    Dim pagesrc As String = ""
    ''' <summary>
    ''' Trimmed group header, passed as GotoPage's second argument and compared by SetTxtBg.
    ''' </summary>
    Dim gpid As String = ""
    Dim isfirst As Boolean = False
    Dim opspagesrc As String = ""

    Public WriteOnly Property SetPageTitle As String

        Set(ByVal value As String)

            Me.TextBlock1.Text = value
        End Set
    End Property

    Public WriteOnly Property SetPageSrc As String

        Set(ByVal value As String)
            pagesrc = value
        End Set
    End Property

    Public ReadOnly Property getPageSrc() As String
        Get
            Return pagesrc
        End Get
    End Property


    Public WriteOnly Property SetPageGTitle As String

        Set(ByVal value As String)
            Me.GroupBox1.Header = value
            ' Trimmed so it matches the trimmed id that SetPageTextBgColor passes.
            gpid = value.Trim
        End Set
    End Property

    Public WriteOnly Property SetPageTextBgColor As String

        Set(ByVal value As String)
            ' The comparison uses whatever gpid holds now, so SetPageGTitle should be set first.
            SetTxtBg(value.Trim)
        End Set
    End Property

    Public WriteOnly Property gotofirstpage As Boolean

        Set(ByVal value As Boolean)
            isfirst = value

        End Set
    End Property

    Sub SetTxtBg(ByVal id As String)
        Try

            ' The text turns navy only when the id differs from this control's group; a matching
            ' id leaves the colour unchanged.
            If (id) <> (gpid) Then
                Me.TextBlock1.Foreground = Brushes.Navy
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public WriteOnly Property opspagesrc_set As String

        Set(ByVal value As String)

            opspagesrc = value
        End Set
    End Property
    Public ReadOnly Property opspagesrc_get()
        Get
            Return opspagesrc
        End Get
    End Property
    Private Sub bg_Mousedown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles bgbutton.MouseDown
        'catch button pressed
        Try
            ' Red marks the clicked entry; nothing in this class resets it.
            Me.TextBlock1.Foreground = Brushes.Red
        Catch ex As Exception

        End Try

        ' Listeners get the stored source and group id, not the displayed title.
        RaiseEvent GotoPage(pagesrc, gpid)

    End Sub
    Private Sub bg_MouseEnter(ByVal sender As Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles bgbutton.MouseEnter
        bgbutton.Background = Brushes.WhiteSmoke
        RaiseEvent epubpagemousein(TextBlock1.Text, pagesrc)

    End Sub

    Private Sub bg_MouseLeave(ByVal sender As Object, ByVal e As System.Windows.Input.MouseEventArgs) Handles bgbutton.MouseLeave
        bgbutton.Background = Brushes.Transparent
        RaiseEvent epubpagemouseout(TextBlock1.Text)
    End Sub
End Class
