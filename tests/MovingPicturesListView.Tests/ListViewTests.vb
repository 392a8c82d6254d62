Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports MovingPictures_List_View
Imports Xunit

Public Class ListViewTests
    <Fact>
    Public Sub Accept_writes_the_facade_and_the_overlays_for_the_chosen_rows()
        Dim skin As String = StandIn.Skin(StandIn.Prepare())
        Dim form As New MovingPictures_List_View.MovingPictures_List_View()
        form.Show()
        ' The Controls indexer looks only at the form's direct children, so Size and Accept must
        ' sit on the form itself.
        CType(form.Controls("Size"), NumericUpDown).Value = 15
        CType(form.Controls("Accept"), Button).PerformClick()

        Dim facade As String = File.ReadAllText(Path.Combine(skin, "movingpictures.fanart.facade.xml"))
        ' With a size of 15, Accept must write posY 45 and height 700 into the facade, and posY 45
        ' and height 640 into the overlays.
        Assert.Contains("<posY>45</posY>", facade)
        Assert.Contains("<height>700</height>", facade)
        Dim overlays As String = File.ReadAllText(Path.Combine(skin, "movingpictures.fanart.background.overlays.xml"))
        Assert.Contains("<posY>45</posY>", overlays)
        Assert.Contains("<height>640</height>", overlays)
    End Sub

    <Fact>
    Public Sub Accept_reports_a_missing_skin_folder_and_does_not_end()
        ' Removing the whole skin folder makes writing the files fail.
        Directory.Delete(StandIn.Skin(StandIn.Prepare()), True)
        Dim form As New MovingPictures_List_View.MovingPictures_List_View()
        form.Show()

        ' The IOException comes straight out of PerformClick, so the program reports it rather
        ' than ending, and the form stays open.
        Assert.ThrowsAny(Of IOException)(Sub() CType(form.Controls("Accept"), Button).PerformClick())
        Assert.False(form.IsDisposed)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub Closing_writes_the_cleanup_batch()
        Dim temp As String = Path.Combine(StandIn.Prepare(), "temp")
        Dim form As New MovingPictures_List_View.MovingPictures_List_View()
        form.Show()
        Assert.IsType(Of System.ComponentModel.Win32Exception)(StandIn.CloseReportingError(form))

        ' This program names its batch post#.bat and deletes both that file and its own program
        ' copy.
        Assert.Equal("echo off" & vbCrLf & "ping -n 6 127.0.0.1 > nul" & vbCrLf &
                     "del """ & temp & "\MovingPictures_List_View#.exe""" & vbCrLf &
                     "del """ & temp & "\post#.bat""" & vbCrLf,
                     File.ReadAllText(Path.Combine(temp, "post#.bat")))
    End Sub
End Class

Public Class GetSkinPathTests
    <Fact>
    Public Sub Gives_empty_without_the_install_path_or_a_variable_in_the_skin_path()
        Dim work As String = StandIn.Prepare()
        Dim dirs As String = Path.Combine(work, "MediaPortalDirs.xml")
        ' Replacing %ProgramData% with a fixed path leaves a skin path without a variable, and
        ' this GetSkinPath then gives "".
        File.WriteAllText(dirs, File.ReadAllText(dirs).Replace("%ProgramData%", Path.Combine(work, "data")))
        Assert.Equal("", New Common().GetSkinPath())

        ' Removing InstallPath must also give "", as must a path without a variable.
        Registry.LocalMachine.OpenSubKey(StandIn.InstallKey, True).DeleteValue("InstallPath")
        Assert.Equal("", New Common().GetSkinPath())
    End Sub

    <Fact>
    Public Sub Falls_back_to_ALLUSERSPROFILE_when_the_variable_is_unset()
        StandIn.Prepare()
        ' Prepare sets ProgramData again for later tests, but ALLUSERSPROFILE keeps "/users" for
        ' the rest of the process.
        Environment.SetEnvironmentVariable("ProgramData", Nothing)
        Environment.SetEnvironmentVariable("ALLUSERSPROFILE", "/users")
        ' The ALLUSERSPROFILE value is joined with backslashes: "/users" becomes
        ' "/users\Application Data\skin\StreamedMP\".
        Assert.Equal("/users\Application Data\skin\StreamedMP\", New Common().GetSkinPath())
    End Sub
End Class
