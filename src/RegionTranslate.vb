''' <summary>
''' Both properties ignore the control name: one returns the given text unchanged, and the other
''' always returns an empty string.
''' </summary>
Public Class RegionTranslate

    Public Shared ReadOnly Property GetControlsTitlesTextTranslate(ByVal CtrlName As String, ByVal CtrlText As String) As String
        Get
            Return CtrlText
        End Get
    End Property


    Public Shared ReadOnly Property GetRegionCtrlTextFromXMLDatabase(ByVal CtrlName As String) As String
        Get
            Return ""
        End Get
    End Property


End Class
