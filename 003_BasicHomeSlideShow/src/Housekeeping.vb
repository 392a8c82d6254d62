Public Class Housekeeping
    ''' <summary>
    ''' Deletes the installer only after it has exited.
    ''' </summary>
    Public Sub HouseKeeping()
        Dim sCommand As String = ""
        Dim sNewLine As String = vbNewLine
        Dim sTemp As String = Environ("temp")
        sCommand = sCommand & "echo off" & sNewLine
        ' Six pings one second apart pause about five seconds, so the running installer can exit
        ' first.
        sCommand = sCommand & "ping -n 6 127.0.0.1 > nul" & sNewLine
        sCommand = sCommand + "del """ & sTemp & "\BasicHome_Slide_Show#.exe""" & sNewLine
        ' The batch file deletes itself last.
        sCommand = sCommand & "del """ & sTemp & "\BHSS_post.bat""" & sNewLine
        IO.File.WriteAllText(sTemp + "\BHSS_post.bat", sCommand)
        Dim p1 As New ProcessStartInfo
        p1.WindowStyle = ProcessWindowStyle.Hidden
        p1.FileName = sTemp + "\BHSS_post.bat"
        System.Diagnostics.Process.Start(p1)
    End Sub
End Class
