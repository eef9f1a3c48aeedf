Imports System.IO
Imports System.Text

''' <summary>
''' A small look-up window: the typed word is found in the English word list (the words that begin
''' with it are listed) and its meaning is shown from every local dictionary under
''' StartupPath\eDictionaries that holds it, as "dictionary: meaning".
''' </summary>
Public Class DictionaryLiteDialog1

    ''' <summary>
    ''' Blank lines are skipped and each kept line is trimmed, in file order. The file is read with
    ''' the system's default ANSI code page, unlike the UTF-16 dictionaries.
    ''' </summary>
    Private WordList As New List(Of String)
    ' Each entry is { dictionary name, word, meaning }.
    Private Meanings As New List(Of String())

    Private Sub DictionaryLiteDialog1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim listFile As String = Application.StartupPath & "\dictionaries\English\English Word List.txt"
            If File.Exists(listFile) Then
                For Each line In File.ReadAllLines(listFile, Encoding.Default)
                    If line.Trim.Length > 0 Then WordList.Add(line.Trim)
                Next
            End If
            ' Every .txt file in each dictionary folder is read, not only name.txt. Lines with no
            ' "=" or starting with it are skipped, and duplicates are all kept. A missing
            ' eDictionaries folder throws into the empty handler, and the word list already loaded
            ' stays.
            For Each folder In Directory.GetDirectories(Application.StartupPath & "\eDictionaries")
                For Each dicFile In Directory.GetFiles(folder, "*.txt")
                    For Each line In File.ReadAllLines(dicFile, Encoding.Unicode)
                        Dim i As Integer = line.IndexOf("=")
                        If i > 0 Then Meanings.Add(New String() {Path.GetFileName(folder), line.Substring(0, i).Trim, line.Substring(i + 1).Trim})
                    Next
                Next
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Scans every entry for the trimmed word, ignoring case. A word found in three dictionaries
    ''' shows three lines, in the order they were loaded.
    ''' </summary>
    Private Sub ShowMeaning(ByVal word As String)
        Dim found As New StringBuilder
        For Each entry In Meanings
            If String.Equals(entry(1), word.Trim, StringComparison.OrdinalIgnoreCase) Then
                found.Append(entry(0)).Append(": ").Append(entry(2)).Append(vbCrLf)
            End If
        Next
        TextBox2.Text = If(found.Length > 0, found.ToString, "No meaning found for """ & word.Trim & """.")
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim typed As String = TextBox1.Text.Trim
        ListBox1.BeginUpdate()
        ListBox1.Items.Clear()
        If typed.Length > 0 Then
            ' Only the first 200 listed words that start with the typed text are shown.
            ' BeginUpdate and EndUpdate keep the list from repainting after each item.
            For Each word In WordList.Where(Function(w) w.StartsWith(typed, StringComparison.OrdinalIgnoreCase)).Take(200)
                ListBox1.Items.Add(word)
            Next
        End If
        ListBox1.EndUpdate()
        ShowMeaning(typed)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Clearing the list can leave no selection, so the check keeps ShowMeaning from running on
        ' nothing.
        If ListBox1.SelectedItem IsNot Nothing Then ShowMeaning(ListBox1.SelectedItem.ToString)
    End Sub

End Class
