''' <summary>
''' One link of an eBook resource in the Resource panel. Clicking it asks Form1 to open the link;
''' its delete button asks Form1 to drop the link's table from data.xml and removes the control.
''' </summary>
Public Class eBookControl1

    Private sTableID As String = ""
    Private sLink As String = ""

    Public Event OpenLinkPath(ByVal path As String)
    Public Event DeleteTable(ByVal id As String)

    ''' <summary>
    ''' The name of the link's table in data.xml, such as "p3"; DeleteTable carries it.
    ''' </summary>
    WriteOnly Property SetTableID() As String
        Set(ByVal value As String)
            sTableID = value
        End Set
    End Property

    WriteOnly Property SetTitle() As String
        Set(ByVal value As String)
            Label1title.Text = value
        End Set
    End Property

    WriteOnly Property SetDescription() As String
        Set(ByVal value As String)
            Label2Description.Text = value
        End Set
    End Property

    WriteOnly Property SetLink() As String
        Set(ByVal value As String)
            sLink = value
            ToolTip1.SetToolTip(Label1title, value)
            ToolTip1.SetToolTip(Label2Description, value)
        End Set
    End Property

    Private Sub me_onclick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        Label1title.Click, Label2Description.Click, MyBase.Click

        RaiseEvent OpenLinkPath(sLink)

    End Sub

    Private Sub Button1Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1Delete.Click
        RaiseEvent DeleteTable(sTableID)
        ' Disposing takes the control out of the panel; Form1 does not remove it.
        Me.Dispose()
    End Sub

End Class
