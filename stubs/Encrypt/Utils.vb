' Stand-in for the outside Encrypt library: a reversible text encoding (UTF-8 bytes XOR a fixed
' key, then Base64).
Imports System.Text

Namespace Encrypt
    Public Class Utils
        Private Shared ReadOnly Key As Byte() = Encoding.ASCII.GetBytes("k7#Qz!p2")

        Public Shared Function SimpleEncrypt(ByVal text As String) As String
            If String.IsNullOrEmpty(text) Then Return ""
            Return Convert.ToBase64String(Mix(Encoding.UTF8.GetBytes(text)))
        End Function

        Public Shared Function SimpleDecrypt(ByVal text As String) As String
            If String.IsNullOrEmpty(text) Then Return ""
            Return Encoding.UTF8.GetString(Mix(Convert.FromBase64String(text)))
        End Function

        Private Shared Function Mix(ByVal b As Byte()) As Byte()
            For i = 0 To b.Length - 1
                b(i) = b(i) Xor Key(i Mod Key.Length)
            Next
            Return b
        End Function
    End Class
End Namespace
