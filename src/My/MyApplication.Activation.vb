Imports Microsoft.Win32

Namespace My

    ' The licence key activation that ActivationForm2 runs. An activation the service accepts is
    ' kept beside RegeditClass1's genuine setting, so it is shown again after a restart.
    Partial Class MyApplication

        ''' <summary>
        ''' "isActivate" once a licence key has been accepted, else "".
        ''' </summary>
        Public ReadOnly Property MyApplicationActivateProperty() As String
            Get
                If RegeditClass1.RegeditSoftwareActivatedonline() Then
                    Return "isActivate"
                End If
                Return ""
            End Get
        End Property

        ''' <summary>The accepted licence key.</summary>
        Public ReadOnly Property m_setuserlicensed() As String
            Get
                Return LicenceValue("licensekey")
            End Get
        End Property

        Public ReadOnly Property getlicenseddate() As String
            Get
                Return LicenceValue("licenseddate")
            End Get
        End Property

        ''' <summary>The name the licence key was accepted for.</summary>
        Public ReadOnly Property setusername() As String
            Get
                Return LicenceValue("licenseduser")
            End Get
        End Property

        ''' <summary>
        ''' Asks the activation service about the key. Answers "valid", "error", "blacklisted",
        ''' "tryagain", or "error:" and the reason when the service can't be asked or answers
        ''' anything else.
        ''' </summary>
        Public Function SubmitLicense(ByVal licensekey As String, ByVal clientname As String) As String
            Dim answer As String
            Try
                Dim svc As New Global.TxtReaderXpress.briroza.net.ProductActivation4.trx_activationV4
                answer = svc.GetActivation(licensekey, Info.ProductName, Info.Version.ToString, clientname, My.Computer.Name, _
                                           Globalization.RegionInfo.CurrentRegion.EnglishName, Environment.OSVersion.ToString, _
                                           GetMacAddressClass.GetMacAddress_ByComputer_name(My.Computer.Name).Replace(":", ""))
            Catch ex As Exception
                Return "error:" & ex.Message
            End Try

            answer = ("" & answer).Trim.ToLower
            Select Case answer
                Case "valid"
                    Try
                        Using key As RegistryKey = LicenceBaseKey().CreateSubKey("SOFTWARE\TxtReaderXpress")
                            key.SetValue("licensekey", licensekey)
                            key.SetValue("licenseduser", clientname)
                            key.SetValue("licenseddate", Now.ToShortDateString)
                        End Using
                        RegeditClass1.RegeditAddGenuineRegeditSetting()
                    Catch ex As Exception
                        Return "error:" & ex.Message
                    End Try
                Case "error", "blacklisted", "tryagain"
                Case Else
                    Return "error:" & answer
            End Select
            Return answer
        End Function

        ''' <summary>
        ''' A value kept in HKLM\SOFTWARE\TxtReaderXpress, or "" when there is none.
        ''' </summary>
        Friend Function LicenceValue(ByVal name As String) As String
            Try
                Using key As RegistryKey = LicenceBaseKey().OpenSubKey("SOFTWARE\TxtReaderXpress")
                    Return CStr(key.GetValue(name, ""))
                End Using
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ' The same registry view as RegeditClass1 uses.
        Private Function LicenceBaseKey() As RegistryKey
            If Environment.Is64BitOperatingSystem Then
                Return RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry64)
            End If
            Return RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry32)
        End Function

    End Class
End Namespace
