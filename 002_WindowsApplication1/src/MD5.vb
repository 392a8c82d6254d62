Imports System.IO
Imports System.Security.Cryptography

Module MD5
    ''' <summary>
    ''' Returns the MD5 as lowercase hex, or an empty string when the file does not exist.
    ''' </summary>
    Public Function md5_file(ByVal filePath As String) As String
        Dim fileBytes As Byte()
        Dim md5hash As String = ""

        If File.Exists(filePath) Then
            Dim md5Object As New MD5CryptoServiceProvider()
            fileBytes = File.ReadAllBytes(filePath)
            Dim targetData As Byte() = md5Object.ComputeHash(fileBytes)
            Dim i As Integer
            md5Object.Clear()


            For i = 0 To (targetData.Length - 1)
                ' PadLeft keeps leading zeros, so byte 0x0A becomes "0a" rather than "a", and the
                ' result stays 32 characters.
                md5hash += targetData(i).ToString("x").PadLeft(2, "0")
            Next
        End If
        Return md5hash

    End Function
End Module
