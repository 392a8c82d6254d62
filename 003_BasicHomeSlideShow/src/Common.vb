' Builds the skin folder path by reading MediaPortal's install path from the registry, opening
' MediaPortalDirs.xml there, and taking the text between the Path tags that follow the Skin Dir
' entry. It expands the first %VAR% in that text and appends StreamedMP\. It returns an empty
' string if the file or entry is missing, or if the path holds no % reference.
Option Explicit On
Option Infer Off

Public Class Common
    Public Function GetSkinPath() As String
        Dim s_MP_Dirs_Path As String
        Dim s_Return As String
        Dim s_Contents As String
        Dim i_Start As Integer
        Dim i_End As Integer
        Dim i_Length As Integer
        Dim s_Temp As String
        Dim s_Var As String
        Dim s_Value As String

        s_Return = ""
        s_MP_Dirs_Path = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\MediaPortal", "InstallPath", Nothing) & "\MediaPortalDirs.xml"
        If FileIO.FileSystem.FileExists(s_MP_Dirs_Path) Then
            s_Contents = IO.File.ReadAllText(s_MP_Dirs_Path)
            i_Start = InStr(s_Contents, "<Dir id = " & Chr(34) & "Skin" & Chr(34) & ">")
            If (i_Start > 0) Then
                i_Start = InStr(i_Start, s_Contents, "<Path>")
                i_End = InStr(i_Start, s_Contents, "</Path>")
                ' Skips the six characters of "<Path>". If the tag starts at 100, the text starts
                ' at 106 and its length is the closing tag's position minus 106.
                i_Start = i_Start + 6
                i_Length = i_End - i_Start
                s_Temp = Mid(s_Contents, i_Start, i_Length)
                i_Start = InStr(s_Temp, "%")
                If (i_Start > 0) Then
                    i_Start = i_Start + 1
                    i_End = InStr(i_Start, s_Temp, "%")
                    i_Length = i_End - i_Start
                    s_Var = Mid(s_Temp, i_Start, i_Length)
                    s_Value = Environment.GetEnvironmentVariable(s_Var)
                    If (s_Value = Nothing) Then
                        s_Value = Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "\Application Data"
                    End If
                    ' Only the variable name is replaced, so the % signs stay in place until the
                    ' next line removes them.
                    s_Temp = s_Temp.Replace(s_Var, s_Value)
                    s_Return = s_Temp.Replace("%", "") & "StreamedMP\"
                End If
            End If
        End If
        Return s_Return
    End Function
End Class
