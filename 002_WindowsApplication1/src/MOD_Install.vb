Public Class MOD_Install
    Inherits System.Windows.Forms.Form

    Public Certification As String

    Private Sub Execute()
        Dim Download As New Download
        Dim strExeArgs() As String
        Dim apppath As String
        Dim strFiles As String
        Dim resources As String
        Dim File_Info As IO.FileInfo

        ' A missing command-line path stops here, before anything is moved or deleted. Any later
        ' failure is skipped and the next step still runs.
        strExeArgs = Environment.GetCommandLineArgs()
        apppath = strExeArgs(1)
        On Error Resume Next

        ' The US button starts checked, but its Click never fires unless it is pressed, so an
        ' empty value means US.
        If Certification = "" Then
            Certification = "US"
        End If

        ' --- Move the required cert files to the correct folder and deleted obselete cert files

        For Each strFiles In My.Computer.FileSystem.GetFiles(apppath & "\Media\Logos\Certification\" & Certification, FileIO.SearchOption.SearchAllSubDirectories, {"*.png"})
            File_Info = New IO.FileInfo(strFiles)
            ' Logos from every subfolder land flat in Certification. Overwrite True lets a later
            ' file with the same name replace an earlier one.
            My.Computer.FileSystem.MoveFile(strFiles, apppath & "\Media\Logos\Certification\" & File_Info.Name, True)
        Next

        ' All three region folders are deleted, the chosen one too, so the move above must run
        ' first. After a failure above all three stay, as a logo that did not move is still in its
        ' folder.
        If Err.Number = 0 Then
            My.Computer.FileSystem.DeleteDirectory(apppath & "\Media\Logos\Certification\US", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteDirectory(apppath & "\Media\Logos\Certification\UK", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            My.Computer.FileSystem.DeleteDirectory(apppath & "\Media\Logos\Certification\DE", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
        End If

        '---- StreamedMP 3D Backgrounds ----
        resources = My.Resources.Backgrounds_3D
        Download.Extract(resources, apppath, ProgressBar1)
        ProgressBar1.Visible = False

        ' Cleanes up the cache directory
        apppath = Mid(apppath, 1, Len(apppath) - 15)
        ' Fifteen characters were cut from the end above, e.g. a 40-character path keeps its first
        ' 25.
        apppath = RTrim(apppath) & "Cache\StreamedMP"
        If My.Computer.FileSystem.DirectoryExists(apppath) = True Then
            My.Computer.FileSystem.DeleteDirectory(apppath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
        End If

    End Sub

    Private Sub USCert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USCert.Click
        Certification = "US"
    End Sub

    Private Sub UKCert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UKCert.Click
        Certification = "UK"
    End Sub

    Private Sub DECert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DECert.Click
        Certification = "DE"
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK1.Click
        Execute()
        Me.Hide()
        Dim WeatherForm As New Weather
        WeatherForm.ShowDialog()
        Application.Exit()
    End Sub

    Private Sub MOD_Install_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim clearup As New Housekeeping
        Call clearup.HouseKeeping()
    End Sub
End Class
