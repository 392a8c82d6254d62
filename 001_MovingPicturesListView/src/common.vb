' Finds the StreamedMP skin folder. It reads MediaPortal's install path from the registry, takes
' the Skin Path entry from MediaPortalDirs.xml and expands one %VARIABLE% in it. It returns an
' empty string when the file, the entry or a % sign is missing.
#Region "Imports"

Imports System.IO

#End Region

Public Class Common

    Public Function GetSkinPath() As String

        Dim strData As String, xPath As String

        xPath = ""

        Dim myMediaPortalDir As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\MediaPortal", "InstallPath", Nothing) & "\MediaPortalDirs.xml"

        If FileIO.FileSystem.FileExists(myMediaPortalDir) Then
            strData = System.IO.File.ReadAllText(myMediaPortalDir)

            Dim c%, l%, d%, i$, j$
            ' The match is literal, so the spacing inside the tag must appear exactly like this in
            ' the file.
            l = InStr(strData, "<Dir id = ""Skin"">")
            If l > 0 Then
                l = InStr(l, strData, "<Path>")
                c = InStr(l, strData, "</Path>")
                ' Adding 6 skips the length of "<Path>", so Mid starts at the first character of
                ' the path.
                l = l + 6
                d = c - l
                Dim skinDir As String = Mid(strData, l, d)
                l = InStr(skinDir, "%")
                If l > 0 Then
                    l = l + 1
                    c = InStr(l, skinDir, "%")
                    d = c - l
                    j = Mid(skinDir, l, d)
                    i = Environment.GetEnvironmentVariable(j)
                    ' If the variable is unset, the All Users profile's Application Data folder is
                    ' used in its place.
                    If i = Nothing Then i = Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "\Application Data"
                    skinDir = skinDir.Replace(j, i)
                    ' Example: %X%\skin\ with X = C:\D becomes %C:\D%\skin\, and removing the %
                    ' signs gives C:\D\skin\StreamedMP\.
                    xPath = skinDir.Replace("%", "") & "StreamedMP\"
                End If
            End If
        End If

        Return xPath

    End Function

End Class
