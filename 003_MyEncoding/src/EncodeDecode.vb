''' <summary>
''' The line encoding of the .enc files: MyEncoding writes and reads them with it, and the main
''' program's keyboard drivers read them with it. A text becomes one line of ASCII: "#" and the
''' Base64 of its UTF-16 code units, each mixed with a key that changes along the line. Nothing
''' becomes an empty line; a line that is not of this encoding decrypts to Nothing.
''' </summary>
Public Module EncodeDecode

    Private Const Mark As String = "#"

    Private Function KeyAt(ByVal i As Integer) As Integer
        Return (&H5A3C + i * &H9E37) And &HFFFF
    End Function

    Public Function Encrypt(ByVal s As String) As String
        If s Is Nothing Then Return ""
        Dim data(s.Length * 2 - 1) As Byte
        For i As Integer = 0 To s.Length - 1
            Dim c As Integer = Convert.ToInt32(s(i)) Xor KeyAt(i)
            data(2 * i) = CByte(c And &HFF)
            data(2 * i + 1) = CByte(c >> 8)
        Next
        Return Mark & Convert.ToBase64String(data)
    End Function

    Public Function Decrypt(ByVal s As String) As String
        If s Is Nothing OrElse Not s.StartsWith(Mark, StringComparison.Ordinal) Then Return Nothing
        Dim data() As Byte
        Try
            data = Convert.FromBase64String(s.Substring(1))
        Catch ex As FormatException
            Return Nothing
        End Try
        If data.Length Mod 2 <> 0 Then Return Nothing
        Dim text As New System.Text.StringBuilder(data.Length \ 2)
        For i As Integer = 0 To data.Length \ 2 - 1
            text.Append(ChrW((data(2 * i) Or (CInt(data(2 * i + 1)) << 8)) Xor KeyAt(i)))
        Next
        Return text.ToString()
    End Function

End Module
