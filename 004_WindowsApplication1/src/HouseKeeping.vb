''' <summary>
''' Writes a batch file to the temp folder and starts it hidden. The batch waits about five seconds,
''' then deletes TVSeries_List_View#.exe and itself from temp.
''' </summary>
Public Class Housekeeping
    Public Sub HouseKeeping()
        Dim bat_content As String = ""
        Dim returnstr As String = vbNewLine
        Dim psi As ProcessStartInfo
        Dim tPath As String = Environ("temp")

        bat_content &= "echo off" & returnstr
        ' Six pings to localhost are one second apart, so they give the delay.
        bat_content &= "ping -n 6 127.0.0.1 > nul" & returnstr
        bat_content = bat_content & "del """ & tPath & "\TVSeries_List_View#.exe""" & returnstr
        bat_content = bat_content & "del """ & tPath & "\post#.bat""" & returnstr
        System.IO.File.WriteAllText(tPath & "\post#.bat", bat_content)

        psi = New ProcessStartInfo()
        psi.WindowStyle = ProcessWindowStyle.Hidden
        psi.FileName = tPath & "\post#.bat"
        Process.Start(psi)

    End Sub
End Class
