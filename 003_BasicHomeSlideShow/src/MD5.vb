Option Explicit On
Module MD5
    ''' <summary>
    ''' Returns an empty string when the file does not exist; otherwise reads the whole file into
    ''' memory.
    ''' </summary>
    Public Function md5_file(ByVal filePath As String) As String

        ' Stores the MD5 hash.
        Dim md5hash As String = ""

        ' Create a MD5CryptoServiceProvider object for generating hashes.

        If IO.File.Exists(filePath) Then

            Dim md5Provider As New Security.Cryptography.MD5CryptoServiceProvider()

            ' Read the file's byte data into an array of bytes.
            Dim byteArr() As Byte = IO.File.ReadAllBytes(filePath)

            ' Use the MD5 method to compute the hash on the array of bytes.
            Dim hash() As Byte = md5Provider.ComputeHash(byteArr)

            ' Resets the MD5 object.
            md5Provider.Clear()

            ' Loop through each byte of the hased data
            ' and format each one as a hexadecimal string.
            For i As Integer = 0 To hash.Length - 1
                ' "x" drops leading zeros, so each byte is padded to two digits: 0x0A gives "0a",
                ' making 32 lowercase characters.
                md5hash += hash(i).ToString("x").PadLeft(2, "0"c)
            Next

        End If

        ' Return the hashed bytes.
        Return md5hash

    End Function
End Module
