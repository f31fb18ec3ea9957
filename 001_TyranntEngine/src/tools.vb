Imports System.Text
Imports System.Security.Cryptography

Public Module tools

    Public Function EncryptPassword(ByVal plainTextPassword As String) As String
        ' it accepts any value (though doesn't play nice on null - ha!), and deterministically compiles to a 20 byte array

        Dim SHA As New SHA1Managed
        Dim ByteEncoder As New ASCIIEncoding             ' ascii meaning that each character value passed is converted into one byte of data.
        Dim byteStream() As Byte = ByteEncoder.GetBytes(plainTextPassword)
        Dim securedByteStream() As Byte = SHA.ComputeHash(byteStream)

        Dim securedStringBuilder As New StringBuilder

        Dim Length As Integer = securedByteStream.Length
        For i As Integer = 0 To Length - 1
            securedStringBuilder.Append(String.Format("{0,2:x}", securedByteStream(i)).Replace(" "c, "0"c))
        Next

        Return securedStringBuilder.ToString()
    End Function

    Public Function Field(ByVal sourceString As String, ByVal delimiter As Char, ByVal pos As Integer) As String
        Dim names() As String = sourceString.Split(delimiter)

        If pos > names.Length Then Return ""

        Return names(pos - 1)
    End Function

    Public Function GetFileHash(ByVal filename As String) As String
        Dim stream As System.IO.FileStream = System.IO.File.OpenRead(filename)
        Dim md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create
        Dim hash As Byte() = md5.ComputeHash(stream)
        Dim output As String = Convert.ToBase64String(hash)
        stream.Close()

        Return output
    End Function
End Module
