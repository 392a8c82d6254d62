' Deletes the temporary copy of the tool's executable and then the batch script itself from the
' temp folder, by writing a batch file there and starting it hidden.
Imports System.IO

Public Class Housekeeping

    Public Sub HouseKeeping()
        Dim BatchCmdFile As String = ""
        Dim sTemp As String = Environ("temp")
        Dim oApp As ProcessStartInfo

        'Sleep 5 seconds
        BatchCmdFile = BatchCmdFile + "echo off" & vbCrLf
        ' Six pings to the loopback address take about five seconds, so the caller has time to
        ' exit before its executable is deleted.
        BatchCmdFile = BatchCmdFile + "ping -n 6 127.0.0.1 > nul" & vbCrLf
        BatchCmdFile = BatchCmdFile + "del """ & sTemp & "\MovingPictures_List_View#.exe""" & vbCrLf
        BatchCmdFile = BatchCmdFile + "del """ & sTemp & "\post#.bat""" & vbCrLf

        'clean up
        File.WriteAllText(sTemp & "\post#.bat", BatchCmdFile)

        'execute post processing batch file
        oApp = New ProcessStartInfo
        oApp.WindowStyle = ProcessWindowStyle.Hidden
        oApp.FileName = sTemp & "\post#.bat"
        Process.Start(oApp)

    End Sub

End Class
