Imports System.IO 'used for file manipulation
Imports System.Drawing 'needed to manipulate images

Public Class Choose_Images

    Dim path As String
    Dim MPpath As String
    Dim TVpath As String
    Dim Musicpath As String

    ''' <summary>
    ''' The file is opened for reading only. The image returned is a copy that does not need the
    ''' stream, which is closed even when the file is not an image.
    ''' </summary>
    Private Function LoadImage(ByVal path_name As String) As Image
        Using fs As New FileStream(path_name, FileMode.Open, FileAccess.Read)
            Using loaded As Image = Image.FromStream(fs)
                Return New Bitmap(loaded)
            End Using
        End Using
    End Function

    Private Sub ListView_Initialise(ByRef LVB As ListView, ByRef ILB As ImageList, ByRef LVS As ListView, ByRef ILS As ImageList, ByVal newpath As String)
        'clear existing image lists
        ILB.Images.Clear()
        ILS.Images.Clear()

        'add new selected images to the selected images list
        If FileIO.FileSystem.DirectoryExists(newpath) Then
            Dim file_name As String
            Dim path_name As String
            Dim ImageKey As String

            For Each path_name In Directory.GetFiles(newpath)
                file_name = System.IO.Path.GetFileName(path_name)
                ' Only .jpg and .png files are listed, and the extension check ignores case.
                If file_name.EndsWith(".jpg", True, Nothing) Or file_name.EndsWith(".png", True, Nothing) Then
                    ' The key is a new GUID rather than the file name, so a thumbnail can move
                    ' between the two lists without its key clashing.
                    ImageKey = System.Guid.NewGuid.ToString
                    Dim AnImage As Image = LoadImage(path_name)
                    ILS.Images.Add(ImageKey, AnImage)
                    LVS.Items.Add(file_name, ImageKey)
                End If
            Next path_name
        End If

        'add new backdrop images to the backdrop list
        Dim file_name2 As String
        Dim path_name2 As String
        Dim ImageKey2 As String

        ' The main backdrop folder must exist, or Directory.GetFiles throws.
        For Each path_name2 In Directory.GetFiles(path)
            file_name2 = System.IO.Path.GetFileName(path_name2)
            If file_name2.EndsWith(".jpg", True, Nothing) Or file_name2.EndsWith(".png", True, Nothing) Then
                ' A file that is already selected is not listed again as available, so each name
                ' appears in only one of the two lists.
                If LVS.FindItemWithText(file_name2) Is Nothing Then 'check that the file isn't already in the selected list
                    ImageKey2 = System.Guid.NewGuid.ToString
                    Dim AnImage2 As Image = LoadImage(path_name2)
                    ILB.Images.Add(ImageKey2, AnImage2)
                    LVB.Items.Add(file_name2, ImageKey2)
                End If
            End If
        Next path_name2
    End Sub

    Private Sub Initialise(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim setpath As New Common
        ' GetSkinPath is concatenated without a separator, so the result is only a valid path if
        ' it ends with a backslash.
        path = setpath.GetSkinPath & "Media\SMPBackgrounds\3DBackgrounds"
        MPpath = path & "\Movies"
        TVpath = path & "\Series"
        Musicpath = path & "\Music"

        'Moving pictures
        ListView_Initialise(MPListbackdrops, MPImageBackdrop, MPListselected, MPImageSelected, MPpath)
        'TV Series
        ListView_Initialise(TVListbackdrops, TVImageBackdrop, TVListselected, TVImageSelected, TVpath)
        'Music
        ListView_Initialise(MusicListbackdrops, MusicImageBackdrop, MusicListselected, MusicImageSelected, Musicpath)

        'Update rowcounts in textboxes
        ImageCount1.Text = MPImageBackdrop.Images.Count
        ImageCount2.Text = MPImageSelected.Images.Count
        ImageCount3.Text = TVImageBackdrop.Images.Count
        ImageCount4.Text = TVImageSelected.Images.Count
        ImageCount5.Text = MusicImageBackdrop.Images.Count
        ImageCount6.Text = MusicImageSelected.Images.Count
    End Sub

    Private Sub Process(ByRef LV1 As ListView, ByRef IL1 As ImageList, ByRef LV2 As ListView, ByRef IL2 As ImageList)
        If LV1.SelectedItems.Count > 0 Then
            For Each item In LV1.SelectedItems
                Dim ItemKey As String = item.ImageKey

                'make a copy of the thumbnail before it is removed
                Dim AnImage As Image = IL1.Images(ItemKey)
                ' The destination list gets a fresh key, and the old key is dropped together with
                ' the source thumbnail.
                Dim ImageKey As String = System.Guid.NewGuid.ToString
                IL2.Images.Add(ImageKey, AnImage)
                LV2.Items.Add(item.text, ImageKey) 'add the item to the other list

                IL1.Images.RemoveByKey(ItemKey) 'remove the thumbnail
                LV1.Items.Remove(item) 'remove the list item
            Next item
        End If
    End Sub

    Private Sub MPAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPAdd.Click
        Process(MPListbackdrops, MPImageBackdrop, MPListselected, MPImageSelected)
        'Update rowcounts in textboxes
        ImageCount1.Text = MPImageBackdrop.Images.Count
        ImageCount2.Text = MPImageSelected.Images.Count
    End Sub

    Private Sub MPRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MPRemove.Click
        Process(MPListselected, MPImageSelected, MPListbackdrops, MPImageBackdrop)
        'Update rowcounts in textboxes
        ImageCount1.Text = MPImageBackdrop.Images.Count
        ImageCount2.Text = MPImageSelected.Images.Count
    End Sub

    Private Sub TVAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TVAdd.Click
        Process(TVListbackdrops, TVImageBackdrop, TVListselected, TVImageSelected)
        'Update rowcounts in textboxes
        ImageCount3.Text = TVImageBackdrop.Images.Count
        ImageCount4.Text = TVImageSelected.Images.Count
    End Sub

    Private Sub TVRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TVRemove.Click
        Process(TVListselected, TVImageSelected, TVListbackdrops, TVImageBackdrop)
        'Update rowcounts in textboxes
        ImageCount3.Text = TVImageBackdrop.Images.Count
        ImageCount4.Text = TVImageSelected.Images.Count
    End Sub

    Private Sub MusicAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MusicAdd.Click
        Process(MusicListbackdrops, MusicImageBackdrop, MusicListselected, MusicImageSelected)
        'Update rowcounts in textboxes
        ImageCount5.Text = MusicImageBackdrop.Images.Count
        ImageCount6.Text = MusicImageSelected.Images.Count
    End Sub

    Private Sub MusicRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MusicRemove.Click
        Process(MusicListselected, MusicImageSelected, MusicListbackdrops, MusicImageBackdrop)
        'Update rowcounts in textboxes
        ImageCount5.Text = MusicImageBackdrop.Images.Count
        ImageCount6.Text = MusicImageSelected.Images.Count
    End Sub

    Private Sub Copy_Selected(ByRef LV As ListView, ByVal newpath As String)

        If Not FileIO.FileSystem.DirectoryExists(newpath) Then
            ' Creating the folder here also lets Remove_Extra call Directory.GetFiles on it
            ' without throwing.
            Directory.CreateDirectory(newpath)
        End If

        For Each item In LV.Items
            Dim sfile As String = path & "\" & item.text
            Dim dfile As String = newpath & "\" & item.text
            Dim md5s As String = MD5.md5_file(sfile)
            Dim md5d As String = MD5.md5_file(dfile)
            ' A file is copied only when its checksum differs, so unchanged images are not
            ' rewritten on every run.
            If md5s <> md5d Then
                System.IO.File.Copy(sfile, dfile, True)
            End If
        Next
    End Sub

    Private Sub Remove_Extra(ByRef LV As ListView, ByVal newpath As String)
        Dim file_name As String
        Dim path_name As String
        ' Any file in the category folder that is not in the selected list is deleted, including
        ' files that are not images.
        For Each path_name In Directory.GetFiles(newpath)
            file_name = System.IO.Path.GetFileName(path_name)
            If LV.FindItemWithText(file_name) Is Nothing Then
                'remove the current file
                File.Delete(path_name)
            End If
        Next path_name
    End Sub

    ''' <summary>
    ''' This must run before Update_BasicHome. Otherwise a second run would wrap sections that are
    ''' already marked and nest the markers.
    ''' </summary>
    Private Sub Reset_BasicHome(ByVal filePath As String)
        Dim strXML As String = System.IO.File.ReadAllText(filePath)
        Dim last As Integer
        Dim length As Integer
        Dim element As String
        Dim start As Integer = InStr(strXML, "<!-- sellezo Start -->") 'locate the first instance of the sellezo edit
        While start > 0
            If start > 0 Then
                ' The search starts at start + 1 so that it skips the marker's own "<" and lands
                ' on the commented-out original section that Update_BasicHome wrapped as
                ' "<!--type>...</texture-->".
                start = InStr(start + 1, strXML, "<")
                ' Adding 2 moves last from the first "-" of "-->" onto its closing ">". For
                ' example, with start at 10 and "-->" at 50, last is 52 and the section length is
                ' 43.
                last = InStr(start, strXML, "-->") + 2 'get end of background section
                length = last - start + 1 'get length of background section
                element = Mid(strXML, start, length) 'get background section
                ' Stripping "!--" and then "--" turns the wrapped section back into
                ' "<type>...</texture>".
                element = element.Replace("!--", "")
                element = element.Replace("--", "")
                ' The marker position is looked up again because start was moved past the marker
                ' above.
                start = InStr(strXML, "<!-- sellezo Start -->")
                last = InStr(strXML, "<!-- sellezo End -->") + 19 'get end of background section
                length = last - start + 1 'get length of background section
                strXML = strXML.Replace(Mid(strXML, start, last - start + 1), element)
                System.IO.File.WriteAllText(filePath, strXML)
                ' The text is searched again from the top after each rewrite, so every marked
                ' block (one per category) is restored before the loop ends.
                start = InStr(strXML, "<!-- sellezo Start -->")
            End If
        End While
    End Sub

    ''' <summary>
    ''' A category with nothing selected is left as Reset_BasicHome restored it, which is the
    ''' original single-image background.
    ''' </summary>
    Private Sub Update_BasicHome(ByVal filePath As String)
        'Moving pictures
        If MPListselected.Items.Count > 0 Then
            ' The file is read again for each category because the previous category may already
            ' have rewritten it.
            Dim strXML As String = System.IO.File.ReadAllText(filePath)
            Dim last As Integer
            Dim length As Integer
            Dim element As String
            Dim start As Integer = InStr(strXML, "<description>MOVIES BACKGROUND 1</description>") 'locate the first instance of the search string
            If start = 0 Then 'if not found
                start = InStr(strXML, "<description>MOVIES") 'try alternative search criteria
                If start = 0 Then 'if not found
                    MsgBox("Movies update location in BasicHome.xml not found.  Update skipped!", MsgBoxStyle.Critical, Me.Text) 'display a message
                    GoTo TV
                End If
            End If
            start = InStr(start, strXML, "<type>image</type>") 'find the first instance of image after the search string
            ' "</texture>" is 10 characters long, so adding 9 lands last on its closing ">".
            last = InStr(start, strXML, "</texture>") + 9 'get end of background section
            length = last - start + 1 'get length of background section
            element = Mid(strXML, start, length) 'get background section
            ' The section is commented out by putting "!--" after its first "<" and "--" before
            ' its last ">". Reset_BasicHome removes exactly these strings, so both methods must
            ' change together.
            element = Strings.Left(element, 1) & "!--" & Mid(element, 2, length - 2) & "--" & Strings.Right(element, 1)
            ' The Start and End markers are what Reset_BasicHome searches for. The imagepath must
            ' be the same folder that Copy_Selected fills.
            element = "<!-- sellezo Start -->" & vbNewLine & "      " & element & vbNewLine & "      <type>multiimage</type>" & vbNewLine & "      <imagepath>" & MPpath & "</imagepath>" & vbNewLine & "      <timeperimage>5000</timeperimage>" & vbNewLine & "      <fadetime>800</fadetime>" & vbNewLine & "      <randomize>yes</randomize>" & vbNewLine & "      <loop>yes</loop>" & vbNewLine & "      <!-- sellezo End -->"

            strXML = strXML.Replace(Mid(strXML, start, last - start + 1), element)
            System.IO.File.WriteAllText(filePath, strXML)
        End If

        'TV Series
TV:     If TVListselected.Items.Count > 0 Then
            Dim strXML As String = System.IO.File.ReadAllText(filePath)
            Dim last As Integer
            Dim length As Integer
            Dim element As String
            Dim start As Integer = InStr(strXML, "<description>SERIES BACKGROUND 1</description>") 'locate the first instance of the search string
            If start = 0 Then 'if not found
                start = InStr(strXML, "<description>SERIES") 'try alternative search criteria
                If start = 0 Then 'if not found
                    MsgBox("TVSeries update location in BasicHome.xml not found.  Update skipped!", MsgBoxStyle.Critical, Me.Text) 'display a message
                    GoTo Music
                End If
            End If
            start = InStr(start, strXML, "<type>image</type>") 'find the first instance of image after the search string
            last = InStr(start, strXML, "</texture>") + 9 'get end of background section
            length = last - start + 1 'get length of background section
            element = Mid(strXML, start, length) 'get background section
            element = Strings.Left(element, 1) & "!--" & Mid(element, 2, length - 2) & "--" & Strings.Right(element, 1)
            element = "<!-- sellezo Start -->" & vbNewLine & "      " & element & vbNewLine & "      <type>multiimage</type>" & vbNewLine & "      <imagepath>" & TVpath & "</imagepath>" & vbNewLine & "      <timeperimage>5000</timeperimage>" & vbNewLine & "      <fadetime>800</fadetime>" & vbNewLine & "      <randomize>yes</randomize>" & vbNewLine & "      <loop>yes</loop>" & vbNewLine & "      <!-- sellezo End -->"

            strXML = strXML.Replace(Mid(strXML, start, last - start + 1), element)
            System.IO.File.WriteAllText(filePath, strXML)

        End If
        'Music
Music:  If MusicListselected.Items.Count > 0 Then
            Dim strXML As String = System.IO.File.ReadAllText(filePath)
            Dim last As Integer
            Dim length As Integer
            Dim element As String
            ' Unlike movies and series, music has no shorter fallback search. Because it is the
            ' last category, leaving the sub here skips nothing else.
            Dim start As Integer = InStr(strXML, "<description>MUSIC BACKGROUND 1</description>") 'locate the first instance of the search string
            If start = 0 Then 'if not found
                MsgBox("Music update location in BasicHome.xml not found.  Update skipped!", MsgBoxStyle.Critical, Me.Text) 'display a message
                Exit Sub 'quit sub
            End If
            start = InStr(start, strXML, "<type>image</type>") 'find the first instance of image after the search string
            last = InStr(start, strXML, "</texture>") + 9 'get end of background section
            length = last - start + 1 'get length of background section
            element = Mid(strXML, start, length) 'get background section
            element = Strings.Left(element, 1) & "!--" & Mid(element, 2, length - 2) & "--" & Strings.Right(element, 1)
            element = "<!-- sellezo Start -->" & vbNewLine & "      " & element & vbNewLine & "      <type>multiimage</type>" & vbNewLine & "      <imagepath>" & Musicpath & "</imagepath>" & vbNewLine & "      <timeperimage>5000</timeperimage>" & vbNewLine & "      <fadetime>800</fadetime>" & vbNewLine & "      <randomize>yes</randomize>" & vbNewLine & "      <loop>yes</loop>" & vbNewLine & "      <!-- sellezo End -->"

            strXML = strXML.Replace(Mid(strXML, start, last - start + 1), element)
            System.IO.File.WriteAllText(filePath, strXML)

        End If
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        'copy all selected images from the main BasicHome folder to the new BasicHome subfolders
        'Moving pictures
        Copy_Selected(MPListselected, MPpath)
        'remove any 'extra' files that have been 'deselected'
        Remove_Extra(MPListselected, MPpath)
        'TV Series
        Copy_Selected(TVListselected, TVpath)
        'remove any 'extra' files that have been 'deselected'
        Remove_Extra(TVListselected, TVpath)
        'Music
        Copy_Selected(MusicListselected, Musicpath)
        'remove any 'extra' files that have been 'deselected'
        Remove_Extra(MusicListselected, Musicpath)

        'find Skin path length
        Dim last As Integer = InStr(InStr(UCase(path), "\SKIN\") + 6, path, "\") '"\SKIN\Titan\720p\Media\SMPBackgrounds\3DBackgrounds"
        Dim BasicHomeFile As String = Strings.Left(path, last) & "BasicHome.xml"

        If Not FileIO.FileSystem.FileExists(BasicHomeFile) Then
            MsgBox("BasicHome.xml not found.  Process aborted!", MsgBoxStyle.Critical, Me.Text)
            ' Application.Exit closes this form, so the FormClosed handler still runs on this
            ' path.
            Application.Exit()
            Exit Sub
        End If
        'reset BasicHome xml file
        Reset_BasicHome(BasicHomeFile)
        'update BasicHome xml file
        Update_BasicHome(BasicHomeFile)
        'end processing
        Application.Exit()
    End Sub

    Private Sub Choose_Images_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim hk As New Housekeeping
        hk.HouseKeeping()
    End Sub


End Class
