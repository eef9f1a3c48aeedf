''' <summary>
''' Tells of a newer version and what is new in it, as Form1.CheckForUpdate hands them in.
''' </summary>
Public Class CheckForUpdated

    Public WriteOnly Property UpdateGetUpdateVersion() As String
        Set(ByVal value As String)
            Label1.Text = String.Format("Version {0} of {1} is available.", value, My.Application.Info.Title)
        End Set
    End Property

    Public WriteOnly Property WhatNew() As String
        Set(ByVal value As String)
            RichTextBox1.Text = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
