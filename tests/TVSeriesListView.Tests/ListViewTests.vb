Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports WindowsApplication1
Imports Xunit

Public Class ListViewTests
    <Fact>
    Public Sub Accept_writes_the_facade_for_the_chosen_rows()
        Dim skin As String = StandIn.Skin(StandIn.Prepare())
        Dim form As New TVSeries_List_View()
        form.Show()
        ' The Size box is a direct child of the form, which the Controls indexer needs.
        CType(form.Controls("Size"), NumericUpDown).Value = 15
        CType(form.Controls("Accept"), Button).PerformClick()

        Dim facade As String = File.ReadAllText(Path.Combine(skin, "TVSeries.Fanart.Facade.xml"))
        Assert.Contains("<posY>45</posY>", facade)
        ' With a size of 15, the facade must carry posY 45 and both heights, 640 and 680.
        Assert.Contains("<height>640</height>", facade)
        Assert.Contains("<height>680</height>", facade)
    End Sub

    <Fact>
    Public Sub Closing_writes_the_cleanup_batch()
        Dim temp As String = Path.Combine(StandIn.Prepare(), "temp")
        Dim form As New TVSeries_List_View()
        form.Show()
        Assert.IsType(Of System.ComponentModel.Win32Exception)(StandIn.CloseReportingError(form))

        ' Closing still writes post#.bat, which waits about five seconds and then deletes the
        ' program copy and itself, even though starting the batch raises an error.
        Assert.Equal("echo off" & vbCrLf & "ping -n 6 127.0.0.1 > nul" & vbCrLf &
                     "del """ & temp & "\TVSeries_List_View#.exe""" & vbCrLf &
                     "del """ & temp & "\post#.bat""" & vbCrLf,
                     File.ReadAllText(Path.Combine(temp, "post#.bat")))
    End Sub
End Class

Public Class GetSkinPathTests
    <Fact>
    Public Sub Gives_empty_without_the_install_path()
        StandIn.Prepare()
        ' Prepare created the key, so OpenSubKey finds it. Without the InstallPath value,
        ' GetSkinPath gives "".
        Registry.LocalMachine.OpenSubKey(StandIn.InstallKey, True).DeleteValue("InstallPath")
        Assert.Equal("", New Common().GetSkinPath())
    End Sub

    <Fact>
    Public Sub Uses_a_skin_path_without_a_variable_as_it_stands()
        Dim work As String = StandIn.Prepare()
        Dim dirs As String = Path.Combine(work, "MediaPortalDirs.xml")
        ' Unlike the MovingPictures version, this GetSkinPath keeps a path without a variable as
        ' it stands and appends "\skin\StreamedMP\".
        File.WriteAllText(dirs, File.ReadAllText(dirs).Replace("%ProgramData%", "/data"))
        Assert.Equal("/data\skin\StreamedMP\", New Common().GetSkinPath())
    End Sub

    <Fact>
    Public Sub Falls_back_to_ALLUSERSPROFILE_when_the_variable_is_unset()
        StandIn.Prepare()
        ' Prepare sets ProgramData again for later tests, but ALLUSERSPROFILE stays "/users"
        ' afterwards.
        Environment.SetEnvironmentVariable("ProgramData", Nothing)
        Environment.SetEnvironmentVariable("ALLUSERSPROFILE", "/users")
        ' The fallback appends "\Application Data" to ALLUSERSPROFILE before the skin part, giving
        ' "/users\Application Data\skin\StreamedMP\".
        Assert.Equal("/users\Application Data\skin\StreamedMP\", New Common().GetSkinPath())
    End Sub
End Class
