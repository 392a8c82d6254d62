Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Net.Sockets
Imports System.Threading
Imports System.Xml.Linq
Imports Xunit

''' <summary>The stand-in download server (stubs/server on 127.0.0.1:8765), as stubs/start starts it.</summary>
Public NotInheritable Class StandInServer
    Implements IDisposable

    ''' <summary>
    ''' Kept so that Dispose can end the server started by the constructor.
    ''' </summary>
    Private ReadOnly server As Process

    Public Sub New()
        ' With exec, the shell is replaced by python, so the started process is the server itself
        ' and Kill stops it rather than only a shell.
        server = Process.Start("sh", "-c 'exec python3 -m http.server 8765 --bind 127.0.0.1 --directory """ & Path.Combine(StandIn.Top(), "stubs", "server") & """ >/dev/null 2>&1'")
        ' Tries up to 50 times, 100 ms apart, about five seconds, to connect. The first success
        ' returns. If every attempt fails, the constructor still ends quietly and the downloads
        ' fail later.
        For attempt As Integer = 1 To 50
            Try
                Using client As New TcpClient("127.0.0.1", 8765)
                    Return
                End Using
            Catch ex As SocketException
                Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill()
    End Sub
End Class

''' <summary>Runs the built program as its own process with the skin folder as its argument, and
''' clicks its controls with xdotool at their designer places, scaled to the window's size.</summary>
Public Class ProgramTests
    Implements IClassFixture(Of StandInServer)

    ''' <summary>
    ''' Field initialisers run for each test instance, so every test gets a fresh install and skin
    ''' folder.
    ''' </summary>
    Private ReadOnly work As String = StandIn.Prepare()
    Private ReadOnly skin As String = StandIn.Skin(work)

    Private Shared Function Xdotool(ByVal arguments As String) As String
        Using tool As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            ' Reading all output before WaitForExit keeps a full output pipe from blocking the
            ' tool.
            Dim output As String = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    Private Shared Function Window(ByVal title As String) As String
        ' The anchored pattern matches the whole title. With no window, the output is "", and
        ' splitting it still gives one "" element.
        Return Xdotool("search --onlyvisible --name ""^" & title & "$""").Split(ControlChars.Lf)(0)
    End Function

    Private Shared Function WaitFor(ByVal title As String, ByVal shown As Boolean) As String
        ' Polls up to 300 times, 100 ms apart, about 30 seconds. It returns the id when the window
        ' appears, or "" once it is gone when shown is False.
        For attempt As Integer = 1 To 300
            Dim id As String = Window(title)
            If (id <> "") = shown Then Return id
            Thread.Sleep(100)
        Next
        Throw New TimeoutException(title)
    End Function

    ''' <summary>Clicks the point (x, y) of a form whose designer client size is width by height.</summary>
    Private Shared Sub Click(ByVal title As String, ByVal width As Integer, ByVal height As Integer, ByVal x As Integer, ByVal y As Integer)
        Dim id As String = WaitFor(title, True)
        ' The --shell output has lines such as WIDTH=764 and HEIGHT=1210, all with numeric values,
        ' turned here into a lookup by name.
        Dim size As Dictionary(Of String, Integer) = Xdotool("getwindowgeometry --shell " & id).Split(ControlChars.Lf).Select(Function(line) line.Split("="c)).ToDictionary(Function(pair) pair(0), Function(pair) CInt(pair(1)))
        ' A window that has only just appeared may miss a click.
        Thread.Sleep(500)
        ' Integer scaling: with a designer width of 382 and a window 764 wide, x = 86 becomes 86 *
        ' 764 \ 382 = 172.
        Xdotool("mousemove --window " & id & " " & (x * size("WIDTH") \ width) & " " & (y * size("HEIGHT") \ height) & " click 1")
        ' Gives the program time to act on the click before the next step looks for its result.
        Thread.Sleep(300)
    End Sub

    Private Shared Sub ClickInstall(ByVal x As Integer, ByVal y As Integer)
        Click("StreamedMP-MOD", 382, 605, x, y)
    End Sub

    Private Shared Sub ClickWeather(ByVal x As Integer, ByVal y As Integer)
        Click("Weather Backgrounds", 695, 625, x, y)
    End Sub

    ''' <summary>Runs the program with the skin folder as its argument (or none) through the given
    ''' steps, then stops it: under Mono it stays alive after its last window closes.</summary>
    Private Sub Run(ByVal steps As Action(Of Process), Optional ByVal withSkin As Boolean = True)
        ' Without the skin folder, the argument after the program path is empty.
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WindowsApplication1.exe") & """ " & If(withSkin, """" & skin & """", "")) With {.UseShellExecute = False}
        ' The child gets its own copy of the environment, so temp is pointed at the work folder
        ' here, where any batch the program writes lands.
        start.EnvironmentVariables("temp") = Path.Combine(work, "temp")
        Using program As Process = Process.Start(start)
            Try
                steps(program)
            Finally
                ' Kills the program whether the steps passed or threw, then waits so that its
                ' files are released before the assertions read them.
                If Not program.HasExited Then program.Kill()
                program.WaitForExit()
            End Try
        End Using
    End Sub

    Private Function Files(ByVal folder As String) As String()
        ' Gives the sorted names of both files and subfolders, so stray folders also show up in
        ' the comparison.
        Return Directory.GetFileSystemEntries(Path.Combine(skin, folder)).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n).ToArray()
    End Function

    Private Function SameAsServed(ByVal served As String, ByVal installed As String) As Boolean
        ' Compares byte for byte the file the server offers with the one installed into the skin.
        Return File.ReadAllBytes(Path.Combine(StandIn.Top(), "stubs", "server", served)).SequenceEqual(File.ReadAllBytes(Path.Combine(skin, installed)))
    End Function

    <Fact>
    Public Sub OK_moves_the_chosen_logos_fetches_the_backgrounds_and_opens_Weather()
        Run(Sub(program)
                ClickInstall(86, 243) ' UK Certification
                ClickInstall(185, 582) ' OK
                WaitFor("Weather Backgrounds", True)
            End Sub)

        ' Choosing UK must leave its logos, and only those, directly in the Certification folder.
        Assert.Equal({"12.png", "18.png", "U.png"}, Files("Media/Logos/Certification"))
        Assert.True(SameAsServed("3DBackgrounds/3D_Forest.jpg", "Media/SMPBackgrounds/3DBackgrounds/3D_Forest.jpg"))
        Assert.True(SameAsServed("3DBackgrounds/3D_Ocean.jpg", "Media/SMPBackgrounds/3DBackgrounds/3D_Ocean.jpg"))
        ' The download cache under data must be gone once OK has finished.
        Assert.False(Directory.Exists(Path.Combine(work, "data", "Cache", "StreamedMP")))
    End Sub

    <Fact>
    Public Sub OK_keeps_the_region_folders_when_a_logo_cannot_be_moved()
        ' A folder where the logo would go stands in for a locked file.
        Directory.CreateDirectory(Path.Combine(skin, "Media", "Logos", "Certification", "G.png"))
        Run(Sub(program)
                ClickInstall(185, 582) ' OK
                WaitFor("Weather Backgrounds", True)
            End Sub)

        ' When one logo cannot be moved, the region folders DE, UK and US must stay in place
        ' beside the logos that are already in Certification.
        Assert.Equal({"DE", "G.png", "PG.png", "R.png", "UK", "US"}, Files("Media/Logos/Certification"))
        Assert.Equal({"G.png", "Ratings"}, Files("Media/Logos/Certification/US"))
    End Sub

    <Fact>
    Public Sub OK_without_the_skin_folder_argument_stops_before_Weather()
        Dim weather As String = Nothing
        Run(Sub(program)
                ClickInstall(185, 582) ' OK
                ' Waits up to ten seconds for the program to end on its own. If it has not ended,
                ' the weather window is looked for anyway.
                program.WaitForExit(10000)
                weather = Window("Weather Backgrounds")
            End Sub, False)

        ' An empty id means no weather window was found.
        Assert.Equal("", weather)
    End Sub

    <Fact>
    Public Sub Weather_OK_fetches_the_chosen_sets_and_mods_BasicHome()
        Run(Sub(program)
                ClickInstall(185, 582) ' OK
                ClickWeather(64, 179) ' All Linked Weather Images
                ClickWeather(64, 388) ' Amended Linked Weather Full Images
                ClickWeather(141, 586) ' OK
                WaitFor("Weather Backgrounds", False)
            End Sub)

        ' The two checked sets must bring in only their listed images next to 3DBackgrounds.
        Assert.Equal({"3DBackgrounds", "FullWeather_30.jpg", "LinkedWeather_28.jpg", "LinkedWeather_30.jpg", "LinkedWeather_32.jpg", "WeatherSummary.jpg"}, Files("Media/SMPBackgrounds"))
        Assert.True(SameAsServed("Weather/basichome.weather.summary.xml", "basichome.weather.summary.xml"))
        Dim basicHome As XDocument = XDocument.Load(Path.Combine(skin, "BasicHome.xml"))
        ' The document order of the descriptions is compared, so the entries the mod adds must
        ' come in this order.
        Assert.Equal({"MOVIES BACKGROUND 1", "SERIES BACKGROUND 1", "MUSIC BACKGROUND 1", "RSS Items"}, basicHome.Descendants("description").Select(Function(d) d.Value))
        Assert.Equal({"basichome.weather.summary.xml", "common.time.xml"}, basicHome.Descendants("import").Select(Function(i) i.Value))
    End Sub

    <Fact>
    Public Sub Weather_OK_with_no_set_chosen_fetches_nothing_and_still_mods_the_clock()
        Run(Sub(program)
                ClickInstall(185, 582) ' OK
                ClickWeather(64, 484) ' Install BasicHome Weather Summary MOD: unchecked
                ClickWeather(141, 586) ' OK
                WaitFor("Weather Backgrounds", False)
            End Sub)

        Assert.Equal({"3DBackgrounds"}, Files("Media/SMPBackgrounds"))
        Dim basicHome As String = File.ReadAllText(Path.Combine(skin, "BasicHome.xml"))
        ' The clock mod is applied even when the summary option is unchecked, so only its marker
        ' appears.
        Assert.Contains("<!--sellezo - Clock/Weather MOD -->", basicHome)
        Assert.DoesNotContain("<!--sellezo - Weather Summary MOD -->", basicHome)
    End Sub

    <Fact>
    Public Sub Weather_OK_leaves_a_BasicHome_that_has_the_mod_markers_as_it_is()
        Dim basicHome As String = Path.Combine(skin, "BasicHome.xml")
        ' Both markers are placed right after <controls>. Finding them must make the program leave
        ' the file byte for byte as written.
        Dim modded As String = File.ReadAllText(basicHome).Replace("  <controls>", "  <controls>" & vbCrLf & "<!--sellezo - Weather Summary MOD -->" & vbCrLf & "<!--sellezo - Clock/Weather MOD -->")
        File.WriteAllText(basicHome, modded)
        Run(Sub(program)
                ClickInstall(185, 582) ' OK
                ClickWeather(141, 586) ' OK
                WaitFor("Weather Backgrounds", False)
            End Sub)

        Assert.Equal(modded, File.ReadAllText(basicHome))
    End Sub
End Class

Public Class ModInstallFormTests
    <Fact>
    Public Sub Closing_writes_the_cleanup_batch()
        Dim temp As String = Path.Combine(StandIn.Prepare(), "temp")
        Dim form As New WindowsApplication1.MOD_Install()
        form.Show()
        ' As in the other programs, closing raises an error when starting the batch but still
        ' writes it, here under the name post.bat.
        Assert.IsType(Of System.ComponentModel.Win32Exception)(StandIn.CloseReportingError(form))

        Assert.Equal("echo off" & vbCrLf & "ping -n 6 127.0.0.1 > nul" & vbCrLf &
                     "del """ & temp & "\StreamedMP-MOD#.exe""" & vbCrLf &
                     "del """ & temp & "\post.bat""" & vbCrLf,
                     File.ReadAllText(Path.Combine(temp, "post.bat")))
    End Sub
End Class
