' Stores timestamps, a use counter and flag strings as values under SOFTWARE\TxtReaderXpress in
' the local machine hive, choosing the 64-bit or 32-bit registry view to match the operating
' system. Only RegeditLastCheckUpdateDate and RegeditStartDate create that key when it is missing.
' The other writers only open it, so they fail until one of those two has run.
' RegeditCreateDemoCounter seeds the "count" value that RegeditDemoGetSetDemoUses later
' increments. Failures are caught and reported as "-1" or False, and two methods also disable
' Form1's toolbar. GetAdobePDFPath separately reads an install path from the current user hive.
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.Security
Imports System.Management


Public Class RegeditClass1


    'Hey What is that RegeditCreateDemoCounter () doing?
    '=> In the Registry, there is a Key named with count and the Value is a string form word numbers like   1,2,3,4.   

    Public Shared fRegistryPermission As New RegistryPermission(RegistryPermissionAccess.Read, "HKEY_LOCAL_MACHINE")

    Shared Sub New()
        ' Mono takes one access kind per call, and refused Write Or Read here for the whole class.
        fRegistryPermission.AddPathList(RegistryPermissionAccess.Write, "HKEY_LOCAL_MACHINE")
    End Sub
    Public Shared RegKeyUseByTxtReaderXpress As String = ("HKEY_LOCAL_MACHINE\SOFTWARE\TxtReaderXpress")
    Public Shared RegKeyUseByAdobePDF As String = ("HKEY_CURRENT_USER\SOFTWARE\Adobe\Acrobat Reader")


    'This subrouting create a Registry key to record the last Check Update Time
    Public Shared Function RegeditLastCheckUpdateDate(Optional ByVal setUpdate As Boolean = False) As String
        Dim key As Microsoft.Win32.RegistryKey
        Dim result As String = "-1"

        ' Returns the stored "code2" tick string, or the current ticks when the value is first
        ' created. With setUpdate the value is overwritten with now, but the earlier value is
        ' still returned, e.g. stored "638000000000000000" comes back while the current ticks are
        ' saved.
        Try
            ' 64-bit OS Windows
            If (Environment.Is64BitOperatingSystem) Then
                key = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry64)
            Else
                key = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry32)
            End If
            ' Each key is closed once the next one down has been opened from it.
            Using basekey As RegistryKey = key
                key = basekey.OpenSubKey("SOFTWARE", True)
            End Using
            Using software As RegistryKey = key
                ' CreateSubKey's returned handle is closed at once because the key is reopened
                ' writable below.
                If (Not software.GetSubKeyNames.Contains("TxtReaderXpress")) Then
                    software.CreateSubKey("TxtReaderXpress").Close()
                End If
                key = software.OpenSubKey("TxtReaderXpress", True)
            End Using

            Dim login_date As DateTime = Date.Now
            ' Preset so the first-run path returns the same ticks it stores.
            result = login_date.Ticks.ToString
            If key.GetValue("code2") Is Nothing Then
                key.SetValue("code2", login_date.Ticks.ToString)
            Else
                ' GetValue returns Object; it is converted to String on assignment.
                result = key.GetValue("code2", login_date.Ticks.ToString)
                If setUpdate Then
                    key.SetValue("code2", login_date.Ticks.ToString)

                End If
            End If
            key.Close()

        Catch ex As Exception
            ' Any failure, including missing write rights to the local machine hive, gives "-1";
            ' Date.Now ticks are always positive, so this never collides with a real timestamp.
            result = "-1"
        End Try

        Return result
    End Function




    Public Shared Function RegeditStartDate() As String
        Dim key As Microsoft.Win32.RegistryKey
        Dim result As String = "-1"

        Try

            ' 64-bit OS Windows
            If (Environment.Is64BitOperatingSystem) Then
                key = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry64)
            Else
                key = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry32)
            End If
            key = key.OpenSubKey("SOFTWARE", True)
            If (Not key.GetSubKeyNames.Contains("TxtReaderXpress")) Then
                key.CreateSubKey("TxtReaderXpress")
            End If
            key = key.OpenSubKey("TxtReaderXpress", True)

            ' "code1" is written only when absent and never overwritten here, so it keeps the
            ' first-run time across calls.
            If key.GetValue("code1") Is Nothing Then
                Dim login_date As DateTime = Date.Now
                result = login_date.Ticks.ToString
                key.SetValue("code1", login_date.Ticks.ToString)
            Else
                ' The "0" default applies only if the value vanishes between the check and this
                ' read.
                result = key.GetValue("code1", "0")
            End If

        Catch ex As Exception
            result = "-1"
        End Try

        Return result
    End Function

    Public Shared Function RegeditCreateDemoCounter() As Boolean
        Dim key As Microsoft.Win32.RegistryKey
        Dim result_des As String = "-1"

        Try

            If (Environment.Is64BitOperatingSystem) Then
                key = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry64)
                ' OpenSubKey returns Nothing when the key does not exist, so the GetValue below
                ' throws and the catch disables the toolbar.
                key = key.OpenSubKey("SOFTWARE\TxtReaderXpress", True)
            Else
                key = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry32)
                key = key.OpenSubKey("SOFTWARE\TxtReaderXpress", True)
            End If

            ' Seeds the counter only when absent, so repeated calls never reset an existing count.
            If key.GetValue("count") Is Nothing Then
                key.SetValue("count", "1")
            End If


        Catch ex As Exception
            Form1.ToolStrip1.Enabled = False
            result_des = "-1"
        End Try

        Return result_des
    End Function

    Public Shared Function RegeditDemoGetSetDemoUses() As String

        Dim key As Microsoft.Win32.RegistryKey
        Dim result_des As String = "0"

        Try
            fRegistryPermission.AddPathList(RegistryPermissionAccess.Write Or RegistryPermissionAccess.Read, "HKEY_LOCAL_MACHINE\SOFTWARE\TxtReaderXpress\count")
            If Environment.Is64BitOperatingSystem Then
                key = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry64)
                key = key.OpenSubKey("SOFTWARE\TxtReaderXpress", True)
            Else
                key = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry32)
                key = key.OpenSubKey("SOFTWARE\TxtReaderXpress", True)
            End If

            ' A missing counter returns "-1" without writing, so RegeditCreateDemoCounter must
            ' have run first.
            If Not key.GetValue("count") Is Nothing Then
                result_des = key.GetValue("count", 0)
                ' The string is converted to a number, incremented, and stored back as text, e.g.
                ' "1" becomes "2", which is both saved and returned.
                result_des += 1
                key.SetValue("count", result_des)
            Else
                result_des = "-1"
            End If


        Catch ex As Exception
            result_des = "-1"
            ' Any failure disables Form1's toolbar, the same as in RegeditCreateDemoCounter.
            Form1.ToolStrip1.Enabled = False
        End Try

        Return result_des
    End Function

    Public Shared Sub RegeditAddRegeditSetting()

        Try

            Dim regoist_setting As Microsoft.Win32.RegistryKey
            If (Environment.Is64BitOperatingSystem) Then
                regoist_setting = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry64)
                regoist_setting = regoist_setting.OpenSubKey("SOFTWARE\TxtReaderXpress", True)
            Else
                regoist_setting = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry32)
                regoist_setting = regoist_setting.OpenSubKey("SOFTWARE\TxtReaderXpress", True)
            End If

            '  SOFTWARE\TxtReaderXpress\DemoRegister
            If regoist_setting.GetValue("DemoRegister") Is Nothing Then
                regoist_setting.SetValue("DemoRegister", "true")
            End If
        Catch ex As Exception

        End Try

    End Sub
    Public Shared Sub RegeditAddGenuineRegeditSetting()

        Try
            Dim regoist_setting As Microsoft.Win32.RegistryKey
            If (Environment.Is64BitOperatingSystem) Then
                regoist_setting = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry64)
                regoist_setting = regoist_setting.OpenSubKey("SOFTWARE\TxtReaderXpress", True)
            Else
                regoist_setting = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry32)
                regoist_setting = regoist_setting.OpenSubKey("SOFTWARE\TxtReaderXpress", True)
            End If

            '  SOFTWARE\TxtReaderXpress\genuine
            If regoist_setting.GetValue("genuine", Nothing) Is Nothing Then
                regoist_setting.SetValue("genuine", "true")
            End If
        Catch ex As Exception

        End Try

    End Sub


    Public Shared Function RegeditSoftwareActivatedonline() As Boolean
        Dim result As Boolean = False

        Dim regoist_setting As Microsoft.Win32.RegistryKey
        Try
            If (Environment.Is64BitOperatingSystem) Then
                regoist_setting = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry64)
                regoist_setting = regoist_setting.OpenSubKey("SOFTWARE\TxtReaderXpress", True)
            Else
                regoist_setting = RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, RegistryView.Registry32)
                regoist_setting = regoist_setting.OpenSubKey("SOFTWARE\TxtReaderXpress", True)
            End If
            ' A missing value defaults to False, so an unset install reports not activated.
            Dim code As Object = regoist_setting.GetValue("genuine", False)
            ' The late-bound comparison converts the stored string: "true" gives True. A string
            ' that cannot convert to Boolean throws, and the catch returns False.
            If code = True Then
                result = True
                Return result
            ElseIf code = False Then
                result = False
                Return result
            Else
                result = False
                Return result
            End If
        Catch ex As Exception
            result = False
            Return result
        End Try

        Return result

    End Function

    Public Shared Function GetAdobePDFPath() As String
        Dim path As String = ""

        Try
            Dim reg_root As RegistryKey
            ' Read-only open of the current user hive. A missing Acrobat Reader key makes the loop
            ' throw, which leaves path empty.
            reg_root = My.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE\Adobe\Acrobat Reader", False)
            Dim sub_rootname As String
            ' Every value under every version's InstallPath overwrites path, so the last one read
            ' wins. A version subkey without InstallPath throws and stops the search, keeping
            ' whatever was found before it.
            For Each sub_rootname In reg_root.GetSubKeyNames
                Dim reg_adobe As RegistryKey = reg_root.OpenSubKey(sub_rootname + "\InstallPath")
                Dim key As String
                For Each key In reg_adobe.GetValueNames
                    path = reg_adobe.GetValue(key).ToString()
                Next
            Next


        Catch ex As Exception

        End Try

        Return path

    End Function

End Class
