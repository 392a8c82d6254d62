Imports System.IO

Public Class Housekeeping

    Public Sub HouseKeeping()
        Dim str As String = ""
        Dim lb As String = vbCrLf
        Dim pinfo As ProcessStartInfo

        Dim temp_dir As String = Environ("temp")
        str = str + "echo off" + lb
        ' Six pings to localhost take about five seconds, which gives the running program time to
        ' exit before its executable is deleted.
        str = str + "ping -n 6 127.0.0.1 > nul" + lb
        str = str + "del """ + temp_dir + "\StreamedMP-MOD#.exe""" + lb
        ' The script deletes itself as its last step.
        str = str + "del """ + temp_dir + "\post.bat""" + lb


        System.IO.File.WriteAllText(temp_dir + "\post.bat", str)
        pinfo = New ProcessStartInfo
        pinfo.WindowStyle = ProcessWindowStyle.Hidden
        pinfo.FileName = temp_dir + "\post.bat"
        Process.Start(pinfo)


    End Sub

End Class
