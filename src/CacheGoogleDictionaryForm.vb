Imports System.IO
Imports System.Text

''' <summary>
''' Dictionary Studio: the words of the word list (SetDictionary) with their meanings in one of the
''' local dictionaries, StartupPath\eDictionaries\name\name.txt (UTF-16 lines "word=translation"),
''' where the meanings are edited and saved back to that file. The first dictionary whose name
''' begins with SetDicFrom is chosen at start.
''' </summary>
Public Class CacheGoogleDictionaryForm

    Private TheWords As New ArrayList
    Private DicFrom As String = ""

    Public WriteOnly Property SetDicFrom() As String
        Set(ByVal value As String)
            DicFrom = value
        End Set
    End Property
    Public WriteOnly Property SetDictionary() As ArrayList
        Set(ByVal value As ArrayList)
            TheWords = value
        End Set
    End Property

    Private Function DictionaryFolder() As String
        Return Application.StartupPath & "\eDictionaries\" & ToolStripComboBox1.Text
    End Function

    Private Sub CacheGoogleDictionaryForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = Me.Text & " - " & DicFrom
            For Each folder In Directory.GetDirectories(Application.StartupPath & "\eDictionaries")
                ToolStripComboBox1.Items.Add(Path.GetFileName(folder))
            Next
            If ToolStripComboBox1.Items.Count > 0 Then
                ToolStripComboBox1.SelectedIndex = Math.Max(ToolStripComboBox1.FindString(DicFrom), 0)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Try
            Dim table As New DataTable
            table.Columns.Add("Word")
            table.Columns.Add("Meaning")
            Dim meanings As New Dictionary(Of String, String)
            Dim dicFile As String = DictionaryFolder() & "\" & ToolStripComboBox1.Text & ".txt"
            If File.Exists(dicFile) Then
                For Each line In File.ReadAllLines(dicFile, Encoding.Unicode)
                    Dim i As Integer = line.IndexOf("=")
                    If i > 0 AndAlso Not meanings.ContainsKey(line.Substring(0, i).Trim) Then
                        meanings.Add(line.Substring(0, i).Trim, line.Substring(i + 1).Trim)
                    End If
                Next
            End If
            ' The words of the list come first, then the dictionary's own words that the list lacks,
            ' so saving keeps them.
            For Each word In TheWords
                Dim meaning As String = ""
                meanings.TryGetValue(word.ToString, meaning)
                table.Rows.Add(word.ToString, meaning)
                meanings.Remove(word.ToString)
            Next
            For Each entry In meanings
                table.Rows.Add(entry.Key, entry.Value)
            Next
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = table
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every word that has a meaning, in the grid's order.
    ''' </summary>
    Private Sub ToolStripButton1Save_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1Save.Click
        Try
            If ToolStripComboBox1.Text.Length = 0 Then Exit Sub
            DataGridView1.EndEdit()
            Dim lines As New List(Of String)
            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim meaning As String = Convert.ToString(row.Cells(1).Value).Trim
                If meaning.Length > 0 Then lines.Add(row.Cells(0).Value.ToString & "=" & meaning)
            Next
            Directory.CreateDirectory(DictionaryFolder())
            File.WriteAllLines(DictionaryFolder() & "\" & ToolStripComboBox1.Text & ".txt", lines, Encoding.Unicode)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub

End Class
