Imports System.Security.Cryptography
Imports System.Text

Namespace Global.myLogin

    Public Class MD5Class
        ''' <summary>The lower-case hexadecimal MD5 of the text's UTF-8 bytes.</summary>
        Public Function GetMd5Hash(ByVal input As String) As String
            ' Using disposes the hash object when the function returns.
            Using md5Hash As MD5 = MD5.Create()
                Dim data As Byte() = md5Hash.ComputeHash(Encoding.UTF8.GetBytes(input))
                Dim sBuilder As New StringBuilder()
                For Each b As Byte In data
                    ' The "x2" format writes each byte as two lower-case hex digits, padding with
                    ' a zero, so byte 10 becomes "0a" and the 16-byte digest always gives 32
                    ' characters.
                    sBuilder.Append(b.ToString("x2"))
                Next
                Return sBuilder.ToString()
            End Using
        End Function
    End Class

End Namespace
