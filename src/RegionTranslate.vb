Public Class RegionTranslate

    Public Shared ReadOnly Property GetControlsTitlesTextTranslate(ByVal CtrlName As String, ByVal CtrlText As String) As String
        Get
            ' The caption is returned unchanged.
            Dim fnResult As String = CtrlText
            Return fnResult
        End Get
    End Property


    Public Shared ReadOnly Property GetRegionCtrlTextFromXMLDatabase(ByVal CtrlName As String) As String
        Get
            ' This always returns an empty string.
            Dim fnResult As String = ""

            Return fnResult
        End Get
    End Property


End Class
