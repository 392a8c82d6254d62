Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports BasicHome_Slide_Show
Imports Xunit

Public Class ChooseImagesTests
    ''' <summary>
    ''' Each test calls StandIn.Prepare before this, so the form opens on a fresh copy of the
    ''' install; the caller must dispose the form or let OK end it.
    ''' </summary>
    Private Shared Function Opened() As Choose_Images
        ' Takes up the quit that an earlier test's Application.Exit left, as a new process would.
        Application.DoEvents()
        Dim form As New Choose_Images()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' The search is recursive, so it reaches controls nested in tab pages. An unknown name throws
    ''' IndexOutOfRangeException, and a control of another type throws InvalidCastException.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Names(ByVal list As ListView) As String()
        ' Sorting the item texts makes the assertions independent of the order in which the form
        ' filled the list.
        Return list.Items.Cast(Of ListViewItem)().Select(Function(item) item.Text).OrderBy(Function(n) n).ToArray()
    End Function

    ''' <summary>Selects the named images of a list and presses the button that moves them.</summary>
    Private Shared Sub Move(ByVal form As Form, ByVal list As String, ByVal button As String, ParamArray images As String())
        Dim view As ListView = Find(Of ListView)(form, list)
        ' PerformClick raises Click only when the button can be selected. A button on a tab page
        ' that is not shown is not visible, so the list's page is brought forward first. The cast
        ' assumes each list sits directly on a TabPage.
        Find(Of TabControl)(form, "TabControl1").SelectedTab = CType(view.Parent, TabPage)
        For Each item As ListViewItem In view.Items
            ' Every item is set, so a selection left by an earlier move cannot carry over into
            ' this one.
            item.Selected = images.Contains(item.Text)
        Next
        Find(Of Button)(form, button).PerformClick()
    End Sub

    Private Shared Function Backgrounds(ByVal work As String) As String
        ' For example, a work folder W gives
        ' W\data\skin\StreamedMP\Media\SMPBackgrounds\3DBackgrounds, the folder that holds the
        ' images every category chooses from.
        Return Path.Combine(StandIn.Skin(work), "Media", "SMPBackgrounds", "3DBackgrounds")
    End Function

    <Fact>
    Public Sub Opening_lists_the_images_apart_from_those_already_chosen()
        StandIn.Prepare()
        Dim form As Choose_Images = Opened()

        ' The copied skin has 3D_City.jpg chosen for one category, so that image is missing from
        ' its available list but still offered to the TV category, which has nothing chosen.
        Assert.Equal({"3D_Forest.jpg", "3D_Space.png"}, Names(Find(Of ListView)(form, "MPListbackdrops")))
        Assert.Equal({"3D_City.jpg"}, Names(Find(Of ListView)(form, "MPListselected")))
        Assert.Equal({"3D_City.jpg", "3D_Forest.jpg", "3D_Space.png"}, Names(Find(Of ListView)(form, "TVListbackdrops")))
        ' The boxes pair up as available and chosen counts per category. Here 2 and 1 belong to
        ' the first category, and 3 and 0 to TV.
        Assert.Equal({"2", "1", "3", "0"}, {"ImageCount1", "ImageCount2", "ImageCount3", "ImageCount4"}.Select(Function(n) Find(Of TextBox)(form, n).Text))
        form.Dispose()
    End Sub

    <Fact>
    Public Sub Add_and_Remove_move_the_selected_images_and_count_them()
        StandIn.Prepare()
        Dim form As Choose_Images = Opened()

        ' Trace: adding City and Space leaves Forest available. Removing Space then gives chosen
        ' {City} and available {Forest, Space}, so ImageCount3 reads 2 and ImageCount4 reads 1.
        Move(form, "TVListbackdrops", "TVAdd", "3D_City.jpg", "3D_Space.png")
        Assert.Equal({"3D_City.jpg", "3D_Space.png"}, Names(Find(Of ListView)(form, "TVListselected")))
        Assert.Equal({"3D_Forest.jpg"}, Names(Find(Of ListView)(form, "TVListbackdrops")))
        Move(form, "TVListselected", "TVRemove", "3D_Space.png")
        Assert.Equal({"3D_City.jpg"}, Names(Find(Of ListView)(form, "TVListselected")))
        Assert.Equal({"2", "1"}, {Find(Of TextBox)(form, "ImageCount3").Text, Find(Of TextBox)(form, "ImageCount4").Text})
        form.Dispose()
    End Sub

    <Fact>
    Public Sub OK_copies_the_choice_and_turns_its_background_into_a_slide_show()
        Dim work As String = StandIn.Prepare()
        Dim form As Choose_Images = Opened()
        Move(form, "MPListbackdrops", "MPAdd", "3D_Forest.jpg")
        Find(Of Button)(form, "OK").PerformClick()

        Dim movies As String = Path.Combine(Backgrounds(work), "Movies")
        ' The Movies folder must end up holding the image that was already chosen and the one just
        ' added.
        Assert.Equal({"3D_City.jpg", "3D_Forest.jpg"}, Directory.GetFiles(movies).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n))
        Dim basicHome As String = File.ReadAllText(Path.Combine(StandIn.Skin(work), "BasicHome.xml"))
        ' The block expected after the description keeps the old single image commented out
        ' between a start marker and the new multiimage entry, whose imagepath is the Movies
        ' folder under the ProgramData path set by Prepare.
        Assert.Contains("<description>MOVIES BACKGROUND 1</description>" & vbCrLf & "      <!-- sellezo Start -->" & vbCrLf &
                        "      <!--type>image</type>" & vbCrLf & "      <texture>BasicHome.Movies.jpg</texture-->" & vbCrLf &
                        "      <type>multiimage</type>" & vbCrLf & "      <imagepath>" & Path.Combine(work, "data") & "\skin\StreamedMP\Media\SMPBackgrounds\3DBackgrounds\Movies</imagepath>", basicHome)
        ' OK ends the form by disposing it, so the test does not dispose it again.
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub Closing_writes_the_cleanup_batch()
        Dim temp As String = Path.Combine(StandIn.Prepare(), "temp")
        ' Closing raises a Win32Exception when the form tries to start the batch, yet the file
        ' must already be written by then.
        Assert.IsType(Of System.ComponentModel.Win32Exception)(StandIn.CloseReportingError(Opened()))

        ' The ping sends six echoes a second apart, about five seconds of waiting, before the
        ' batch deletes the program copy and then itself.
        Assert.Equal("echo off" & vbCrLf & "ping -n 6 127.0.0.1 > nul" & vbCrLf &
                     "del """ & temp & "\BasicHome_Slide_Show#.exe""" & vbCrLf &
                     "del """ & temp & "\BHSS_post.bat""" & vbCrLf,
                     File.ReadAllText(Path.Combine(temp, "BHSS_post.bat")))
    End Sub

    <Fact>
    Public Sub OK_without_BasicHome_says_so_and_ends()
        Dim work As String = StandIn.Prepare()
        File.Delete(Path.Combine(StandIn.Skin(work), "BasicHome.xml"))
        Dim form As Choose_Images = Opened()
        Dim message As Form = Nothing
        ' This is a Windows Forms timer, so its ticks run inside the message box's modal loop on
        ' this thread. Without it, PerformClick would not return until someone closed the box.
        Dim closer As New Timer With {.Interval = 300}
        AddHandler closer.Tick, Sub()
                                    ' Any open form other than the chooser is taken to be the
                                    ' message. If none ever appears, message stays Nothing and the
                                    ' assertion below throws.
                                    message = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form)
                                    If message IsNot Nothing Then closer.Stop() : message.Close()
                                End Sub
        closer.Start()
        Find(Of Button)(form, "OK").PerformClick()

        Assert.Equal(form.Text, message.Text)
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub A_second_OK_leaves_BasicHome_as_the_first_made_it()
        Dim basicHome As String = Path.Combine(StandIn.Skin(StandIn.Prepare()), "BasicHome.xml")
        ' Each OK disposes its form, so a new one is opened for the second run.
        Find(Of Button)(Opened(), "OK").PerformClick()
        Dim first As String = File.ReadAllText(basicHome)
        Find(Of Button)(Opened(), "OK").PerformClick()

        Assert.Equal(first, File.ReadAllText(basicHome))
        ' Splitting on the start marker and skipping the first piece leaves one piece per
        ' occurrence, so exactly one marker must remain.
        Assert.Single(first.Split({"<!-- sellezo Start -->"}, StringSplitOptions.None).Skip(1))
    End Sub

    <Fact>
    Public Sub A_category_with_nothing_chosen_keeps_its_single_image()
        Dim basicHome As String = Path.Combine(StandIn.Skin(StandIn.Prepare()), "BasicHome.xml")
        Dim music As String = "<description>MUSIC BACKGROUND 1</description>" & vbCrLf & "      <type>image</type>" & vbCrLf & "      <texture>BasicHome.Music.jpg</texture>"
        Dim form As Choose_Images = Opened()
        ' Choosing an image replaces the category's single-image block. Emptying the choice again
        ' below must restore that block exactly, and must leave the untouched Series block in its
        ' single-image form.
        Move(form, "MusicListbackdrops", "MusicAdd", "3D_Space.png")
        Find(Of Button)(form, "OK").PerformClick()
        Assert.DoesNotContain(music, File.ReadAllText(basicHome))

        form = Opened()
        Move(form, "MusicListselected", "MusicRemove", "3D_Space.png")
        Find(Of Button)(form, "OK").PerformClick()
        Assert.Contains(music, File.ReadAllText(basicHome))
        Assert.Contains("<description>SERIES BACKGROUND 1</description>" & vbCrLf & "      <type>image</type>", File.ReadAllText(basicHome))
    End Sub

    <Fact>
    Public Sub OK_copies_no_unchanged_image_and_removes_those_no_longer_chosen()
        Dim backdrops As String = Backgrounds(StandIn.Prepare())
        Dim movies As String = Path.Combine(backdrops, "Movies")
        ' Putting Space into Movies makes it chosen when the form opens, so removing it below
        ' tests that OK deletes files no longer chosen.
        File.Copy(Path.Combine(backdrops, "3D_Space.png"), Path.Combine(movies, "3D_Space.png"))
        Dim unchanged As String = Path.Combine(movies, "3D_City.jpg")
        ' The old write time shows whether OK copied City over itself again.
        File.SetLastWriteTime(unchanged, New DateTime(2001, 1, 1))
        Dim form As Choose_Images = Opened()
        Move(form, "MPListselected", "MPRemove", "3D_Space.png")
        Find(Of Button)(form, "OK").PerformClick()

        Assert.Equal(New DateTime(2001, 1, 1), File.GetLastWriteTime(unchanged))
        Assert.False(File.Exists(Path.Combine(movies, "3D_Space.png")))
    End Sub
End Class
