''' <summary>
''' Finds the MediaPortal skin folder by reading MediaPortalDirs.xml from the install path stored in
''' the registry. It takes the text of the first Path element after the Skin Dir entry and expands
''' one %VAR% reference in it. It then appends the StreamedMP subfolder. If the file or the Skin
''' entry is absent, it returns an empty string.
''' </summary>
Public Class Common
    Public Sub New()
    End Sub
    Function GetSkinPath() As String
        Dim SkinPath As String = ""
        Dim xmldoc As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\MediaPortal", "InstallPath", Nothing) & "\MediaPortalDirs.xml"
        If My.Computer.FileSystem.FileExists(xmldoc) Then

            Dim CharText As String
            Dim xml As String = System.IO.File.ReadAllText(xmldoc)

            Dim startPos, endPos, length As Integer
            ' The match is on exact text, including the spaces around "=", so any other spacing of
            ' the attribute is not found.
            startPos = InStr(xml, "<Dir id = ""Skin"">")
            If startPos > 0 Then
                ' InStr is 1-based, and starting from the Skin entry picks its own Path; e.g.
                ' "<Path>" at 100 and "</Path>" at 130 give start 106 and length 24.
                startPos = InStr(startPos, xml, "<Path>")
                endPos = InStr(startPos, xml, "</Path>")
                startPos = startPos + Len("<Path>")
                length = endPos - startPos
                CharText = Mid(xml, startPos, length)
                'this may contain an environment variable, so check if we need to replace it
                startPos = InStr(CharText, "%")
                Dim SkinD, EnvV As String
                Dim TmpD As String
                If startPos > 0 Then
                    'need to find the environment variable name
                    startPos = startPos + 1
                    ' Only the first %...% pair is expanded.
                    endPos = InStr(startPos, CharText, "%")
                    length = endPos - startPos
                    EnvV = Mid(CharText, startPos, length)
                    TmpD = System.Environment.GetEnvironmentVariable(EnvV)
                    If TmpD = Nothing Then
                        TmpD = System.Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "\Application Data"
                    End If
                    ' For "%X%\Skin\" with X = "C:\D", this gives "%C:\D%\Skin\", and stripping
                    ' "%" leaves "C:\D\Skin\".
                    SkinD = CharText.Replace(EnvV, TmpD)
                    CharText = SkinD.Replace("%", "")

                End If
                ' No separator is added, so this relies on the stored path ending in a backslash.
                SkinPath = CharText & "StreamedMP\"
            End If

        End If
        Return SkinPath
    End Function

End Class
