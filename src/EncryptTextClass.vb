Imports System.Text

''' <summary>
''' The text encoding of the licence service's messages: UTF-8 text as Base64, so XML and
''' keys travel as plain characters. It hides nothing; dec_true reverses enc_true.
''' </summary>
Public Class EncryptTextClass

    Public Shared Function enc_true(ByVal text As String) As String
        Return Convert.ToBase64String(Encoding.UTF8.GetBytes(text))
    End Function

    Public Shared Function dec_true(ByVal text As String) As String
        Return Encoding.UTF8.GetString(Convert.FromBase64String(text))
    End Function

End Class
