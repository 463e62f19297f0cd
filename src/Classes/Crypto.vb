Namespace Passwordstate

    Public Class Crypto

        ' XORs each character of strText with the characters of strKey in turn, as hex digits that are safe in a URL and in script.
        Public Shared Function XOREncryption(ByVal strKey As String, ByVal strText As String) As String
            Dim strEncrypted As New System.Text.StringBuilder
            For intIndex As Integer = 0 To strText.Length - 1
                strEncrypted.Append((AscW(strText(intIndex)) Xor AscW(strKey(intIndex Mod strKey.Length))).ToString("X2"))
            Next
            Return strEncrypted.ToString()
        End Function

    End Class

End Namespace
