Imports System.IO
Imports System.Windows.Forms
Imports WindowsApplication1
Imports Xunit

''' <summary>
''' xUnit creates a new instance for each test, so each test gets its own folder tree under the temp
''' path.
''' </summary>
Public Class DownloadTests
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "download-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly folder As String = Path.Combine(root, "skin", "StreamedMP")
    Private ReadOnly source As String = Path.Combine(root, "source")

    Public Sub New()
        Directory.CreateDirectory(folder)
        Directory.CreateDirectory(source)
    End Sub

    ''' <summary>Serves text as a file and gives its list line: url;relative path;md5.</summary>
    Private Function Served(ByVal name As String, ByVal text As String, ByVal target As String) As String
        File.WriteAllText(Path.Combine(source, name), text)
        ' A list line has the form url;path relative to the folder;hash. The file URL lets
        ' Download fetch from disk.
        Return New Uri(Path.Combine(source, name)).AbsoluteUri & ";" & target & ";" & Md5(text)
    End Function

    Private Shared Function Md5(ByVal text As String) As String
        Using hash As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
            ' BitConverter gives pairs such as "AB-CD". Removing the dashes gives "ABCD", the
            ' uppercase hex form the list lines carry.
            Return BitConverter.ToString(hash.ComputeHash(System.Text.Encoding.UTF8.GetBytes(text))).Replace("-", "")
        End Using
    End Function

    <Fact>
    Public Sub Extract_fetches_missing_and_changed_files_inside_the_folder_only()
        File.WriteAllText(Path.Combine(folder, "changed.jpg"), "old")
        File.WriteAllText(Path.Combine(folder, "same.jpg"), "same")
        ' The matching file's url leads nowhere: fetching it would fail.
        Dim list As String = Served("missing.jpg", "new", "\missing.jpg") & vbCrLf &
                             Served("changed.jpg", "changed", "\changed.jpg") & vbCrLf &
                             New Uri(Path.Combine(source, "gone.jpg")).AbsoluteUri & ";\same.jpg;" & Md5("same") & vbCrLf &
                             Served("outside.txt", "outside", "\..\..\outside.txt") & vbCrLf

        ' `Call` is needed because the statement begins with New.
        Call New Download().Extract(list, folder, New ProgressBar())

        Assert.Equal("new", File.ReadAllText(Path.Combine(folder, "missing.jpg")))
        Assert.Equal("changed", File.ReadAllText(Path.Combine(folder, "changed.jpg")))
        Assert.Equal("same", File.ReadAllText(Path.Combine(folder, "same.jpg")))
        ' The path that climbs out of the folder must not produce root\outside.txt.
        Assert.False(File.Exists(Path.Combine(root, "outside.txt")))
    End Sub

    <Fact>
    Public Sub Install_Item_installs_the_list_found_at_the_url()
        ' The list file holds one line. Install_Item must fetch it from its URL and pass it on to
        ' be installed.
        File.WriteAllText(Path.Combine(root, "list.txt"), Served("weather.jpg", "sunny", "\weather.jpg"))

        Call New Download().Install_Item(New Uri(Path.Combine(root, "list.txt")).AbsoluteUri, folder, New ProgressBar())

        Assert.Equal("sunny", File.ReadAllText(Path.Combine(folder, "weather.jpg")))
    End Sub
End Class
