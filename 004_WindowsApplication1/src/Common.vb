Public Class Common
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Returns the StreamedMP folder under the skin path read from MediaPortalDirs.xml, or "" when
    ''' that file or its Skin entry is absent.
    ''' </summary>
    Function GetSkinPath() As String
        Dim SkinPath As String = ""
        Dim xmldoc As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\MediaPortal", "InstallPath", Nothing) & "\MediaPortalDirs.xml"
        If My.Computer.FileSystem.FileExists(xmldoc) Then

            Dim CharText As String
            Dim xml As String = System.IO.File.ReadAllText(xmldoc)

            Dim ix2, i2, ln As Integer
            ' The tag is matched literally, spaces included, so a differently spaced tag is not
            ' found.
            ix2 = InStr(xml, "<Dir id = ""Skin"">")
            If ix2 > 0 Then
                ix2 = InStr(ix2, xml, "<Path>")
                i2 = InStr(ix2, xml, "</Path>")
                ix2 = ix2 + Len("<Path>")
                ln = i2 - ix2
                CharText = Mid(xml, ix2, ln)
                'this may contain an environment variable, so check if we need to replace it
                ix2 = InStr(CharText, "%")
                Dim SkinD, EnvV As String
                Dim TmpD As String
                ' Only the first %NAME% pair is expanded; "%X%\skin\" becomes the value of X
                ' followed by "\skin\".
                If ix2 > 0 Then
                    'need to find the environment variable name
                    ix2 = ix2 + 1
                    i2 = InStr(ix2, CharText, "%")
                    ln = i2 - ix2
                    EnvV = Mid(CharText, ix2, ln)
                    TmpD = System.Environment.GetEnvironmentVariable(EnvV)
                    If TmpD = Nothing Then
                        TmpD = System.Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "\Application Data"
                    End If
                    SkinD = CharText.Replace(EnvV, TmpD)
                    CharText = SkinD.Replace("%", "")

                End If
                ' The stored path must already end in a backslash.
                SkinPath = CharText & "StreamedMP\"
            End If

        End If
        Return SkinPath
    End Function

End Class
