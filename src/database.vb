Imports System.IO
Imports System.IO.IsolatedStorage

''' <summary>
''' Data folder, URL encoding and the isolated-storage files (such as license.xml) that the
''' trial dialog keeps its licence in.
''' </summary>
Public Class database

    Public Shared Function get_data_path() As String
        ' StartupPath has no trailing separator, so one is appended and callers can add a file
        ' name straight after it.
        Return Application.StartupPath & Path.DirectorySeparatorChar
    End Function

    Public Shared Function url_encode(ByVal text As String) As String
        ' Spaces become "+" and reserved characters become %XX escapes, which url_decode reverses;
        ' Nothing gives back Nothing.
        Return System.Web.HttpUtility.UrlEncode(text)
    End Function

    Public Shared Function url_decode(ByVal text As String) As String
        Return System.Web.HttpUtility.UrlDecode(text)
    End Function

    Private Shared Function store() As IsolatedStorageFile
        ' The store is scoped to the current user and this assembly, so another user or assembly
        ' sees different files; each caller disposes the handle it gets.
        Return IsolatedStorageFile.GetUserStoreForAssembly()
    End Function

    Public Shared Function IsolatedStorageFile_exits(ByVal name As String) As Boolean
        Using isf As IsolatedStorageFile = store()
            Return isf.FileExists(name)
        End Using
    End Function

    Public Shared Function IsolatedStorageFile_get(ByVal name As String) As DataSet
        Dim ds As New DataSet()
        ' FileMode.Open throws when the file is missing, so check IsolatedStorageFile_exits first.
        Using isf As IsolatedStorageFile = store(), stream As New IsolatedStorageFileStream(name, FileMode.Open, FileAccess.Read, isf)
            ds.ReadXml(stream)
        End Using
        Return ds
    End Function

    Public Shared Sub IsolatedStorageFile_delete(ByVal name As String)
        Using isf As IsolatedStorageFile = store()
            ' Deleting a name that does not exist throws.
            isf.DeleteFile(name)
        End Using
    End Sub

    Public Shared Sub IsolatedStorageFile_write(ByVal name As String, ByVal ds As DataSet)
        ' FileMode.Create overwrites any earlier file; WriteXml stores no schema, so on reading
        ' the columns come back as strings.
        Using isf As IsolatedStorageFile = store(), stream As New IsolatedStorageFileStream(name, FileMode.Create, FileAccess.Write, isf)
            ds.WriteXml(stream)
        End Using
    End Sub

    ''' <summary>
    ''' The value of a column in the table's first row, as text.
    ''' </summary>
    Public Shared Function get_datatable_value(ByVal dt As DataTable, ByVal column As String) As String
        ' Throws when the table has no rows or no such column; a DBNull value gives "".
        Return dt.Rows(0).Item(column).ToString()
    End Function

    Public Shared Function isDebugMode() As Boolean
        ' True only while a debugger is attached, whatever the build configuration.
        Return Debugger.IsAttached
    End Function

End Class
