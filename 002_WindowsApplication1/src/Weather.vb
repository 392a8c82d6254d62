Imports System.IO

Public Class Weather
    ''' <summary>
    ''' Holds "none" until a radio button handler sets "All" or "Amend".
    ''' </summary>
    Public Linked_Weather As String = "none"
    Public Linked_Weather_Full As String = "none"

    Private Sub WeatherImages()
        Dim Download As New Download, url As String, strExeArgs() As String, strDir As String
        strExeArgs = System.Environment.GetCommandLineArgs
        ' The first command-line argument is the skin folder holding BasicHome.xml.
        strDir = strExeArgs(1)
        ' A missing argument stops above, before anything is deleted. Every later failure in this
        ' method, such as a failed download or delete, is skipped and the next line runs.
        On Error Resume Next

        ' The downloads run one after another and share ProgressBar2.
        If Linked_Weather <> "none" Then
            If Linked_Weather = "All" Then url = My.Resources.Linked_Weather_ALL
            If Linked_Weather = "Amend" Then url = My.Resources.Linked_Weather_AMD
            Download.Install_Item(url, strDir, ProgressBar2)
        End If
        If Linked_Weather_Full <> "none" Then
            If Linked_Weather_Full = "All" Then url = My.Resources.Linked_Weather_Full_ALL
            If Linked_Weather_Full = "Amend" Then url = My.Resources.Linked_Weather_Full_AMD
            Download.Install_Item(url, strDir, ProgressBar2)
        End If
        If cb_WeatherSummaryMOD.Checked = True Then
            url = My.Resources.weather_background
            Download.Install_Item(url, strDir, ProgressBar2)
        End If

        ProgressBar2.Visible = False

        'Remove the Cache folder
        strDir = Mid(strDir, 1, Len(strDir) - 15)
        strDir = RTrim(strDir) & "Cache\StreamedMP"
        If My.Computer.FileSystem.DirectoryExists(strDir) Then
            ' The cache is deleted without going to the recycle bin; dialogs appear only on
            ' errors.
            My.Computer.FileSystem.DeleteDirectory(strDir, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
        End If
    End Sub

    ''' <summary>
    ''' There is no error handler here, so a missing first argument or unreadable BasicHome.xml
    ''' throws out of OK_Click.
    ''' </summary>
    Private Sub WeatherSummaryMOD()
        Dim strExeArgs() As String, strDir As String, position As Integer
        Dim strXML As String, BasicHomeFile As String, blockstart As Integer, blocklen As Integer
        Dim CommentStartPosition As Integer, BlockStartComment As String, BlockEndComment As String, NewXML As String

        strExeArgs = System.Environment.GetCommandLineArgs
        strDir = strExeArgs(1)
        BasicHomeFile = strDir & "\BasicHome.xml"

        strXML = File.ReadAllText(BasicHomeFile)

        'Check see if MOD already installed
        position = InStr(strXML, "<!--sellezo - Weather Summary MOD -->")
        ' The marker is written by this same method, so a second run leaves the file alone.
        If position > 0 Then
            Exit Sub
        End If

        'Get start of Weather block from descriptive text "5-Day Weather Dummy Label"
        blockstart = InStr(strXML, "<description>5-Day Weather Dummy Label</description>")
        If blockstart = 0 Then
            'Skin not found. SKIPPING
            MsgBox("Update location in BasicHome.xml not found.  Process aborted!", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' Steps back a fixed 21 characters from the description tag to where its opening comment
        ' is taken to start. The cut runs from there to the first '>' after it, so any other
        ' spacing or wording before the tag moves the cut.
        blockstart = blockstart - 21
        'Find the end of the start comment
        CommentStartPosition = InStr(blockstart, strXML, ">")
        blocklen = CommentStartPosition - blockstart + 1
        'Get the Comment used
        BlockStartComment = Mid(strXML, blockstart, blocklen)
        ' The last 8 characters of the removed comment follow a fresh "<!--", so what comes after
        ' is commented out until the matching close inserted further down.
        BlockEndComment = "<!--" & Strings.Right(BlockStartComment, 8)

        'Ammend BasicHome.xml
        'Insert Comment + MOD in front of Weather block, and End Comment after Weather block
        NewXML = "<!--sellezo - Weather Summary MOD -->" & vbNewLine & _
"    <import>basichome.weather.summary.xml</import>" & vbNewLine & _
"    " & BlockEndComment

        ' InStr and Mid are 1-based. With Len 1000, blockstart 101 and CommentStartPosition 130,
        ' characters 1-100 and 131-1000 are kept and 101-130 are replaced by NewXML.
        strXML = Strings.Left(strXML, blockstart - 1) & NewXML & Strings.Right(strXML, Len(strXML) - CommentStartPosition)

        'Get start of Weather Summary config from descriptive text "GROUP: WEATHER SUMMARY"
        blockstart = InStr(strXML, "<description>GROUP: WEATHER SUMMARY</description>")
        ' Edits live only in strXML until WriteAllText, so aborting here leaves BasicHome.xml as
        ' it was.
        If blockstart = 0 Then
            'Skin not found. SKIPPING
            MsgBox("Update location in BasicHome.xml not found.  Process aborted!", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' blocklen is always 1 here, so BlockStartComment is the character at blockstart and
        ' BlockEndComment is "--" and that character. The splice puts "--", that character, a line
        ' break and the marker in its place.
        blockstart = blockstart - 24
        CommentStartPosition = blockstart
        blocklen = CommentStartPosition - blockstart + 1
        'Get the Comment used
        BlockStartComment = Mid(strXML, blockstart, blocklen)
        BlockEndComment = "--" & BlockStartComment

        'Ammend BasicHome.xml
        'Insert Comment + MOD in front of Weather Summary block, and End Comment after Summary block
        NewXML = BlockEndComment & vbNewLine & "<!--sellezo - Weather Summary MOD -->"

        strXML = Strings.Left(strXML, blockstart - 1) & NewXML & Strings.Right(strXML, Len(strXML) - CommentStartPosition)

        File.WriteAllText(BasicHomeFile, strXML)

    End Sub

    ''' <summary>
    ''' Each search runs on the string already changed by the splices before it, so their order
    ''' matters. It reads the file after WeatherSummaryMOD has written it.
    ''' </summary>
    Private Sub ClockWeatherMOD()
        Dim strExeArgs() As String, strDir As String, position As Integer
        Dim strXML As String, BasicHomeFile As String, blockstart As Integer, blocklen As Integer
        Dim CommentStartPosition As Integer, BlockStartComment As String, BlockEndComment As String, NewXML As String

        strExeArgs = System.Environment.GetCommandLineArgs
        strDir = strExeArgs(1)
        BasicHomeFile = strDir & "\BasicHome.xml"

        strXML = File.ReadAllText(BasicHomeFile)

        'Check see if MOD already installed
        position = InStr(strXML, "<!--sellezo - Clock/Weather MOD -->")
        If position > 0 Then
            Exit Sub
        End If

        'Get start of Clock/Weather config from descriptive text "Weather Background"
        blockstart = InStr(strXML, "<description>Weather Background</description>")
        If blockstart = 0 Then
            'Skin not found. SKIPPING
            MsgBox("Update location in BasicHome.xml not found.  Process aborted!", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        blockstart = blockstart - 21
        'Find the end of the start comment
        CommentStartPosition = InStr(blockstart, strXML, ">")
        blocklen = CommentStartPosition - blockstart + 1
        'Get the Comment used
        BlockStartComment = Mid(strXML, blockstart, blocklen)
        BlockEndComment = "<!--" & Strings.Right(BlockStartComment, 8)

        'Ammend BasicHome.xml
        'Insert Comment + MOD in front of Clock/Weather block, and End Comment after Clock/Weather block
        NewXML = "<!--sellezo - Clock/Weather MOD -->" & vbNewLine & _
"    " & BlockEndComment

        strXML = Strings.Left(strXML, blockstart - 1) & NewXML & Strings.Right(strXML, Len(strXML) - CommentStartPosition)

        'Get start of RSS Items block from descriptive text "RSS Items"
        blockstart = InStr(strXML, "<description>RSS Items</description>")
        If blockstart = 0 Then
            'Skin not found. SKIPPING
            MsgBox("Update location in BasicHome.xml not found.  Process aborted!", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        blockstart = blockstart - 24
        CommentStartPosition = blockstart
        blocklen = CommentStartPosition - blockstart + 1
        'Get the Comment used
        BlockStartComment = Mid(strXML, blockstart, blocklen)
        BlockEndComment = "--" & BlockStartComment

        'Ammend BasicHome.xml
        'Insert Comment + MOD in front of RSS Items block, and End Comment after RSS Items block
        NewXML = BlockEndComment & vbNewLine & "<!--sellezo - Clock/Weather MOD -->"

        strXML = Strings.Left(strXML, blockstart - 1) & NewXML & Strings.Right(strXML, Len(strXML) - CommentStartPosition)

        'Get start of Weather Summary config from descriptive text "GROUP: WEATHER SUMMARY"
        blockstart = InStr(strXML, "<description>GROUP: WEATHER SUMMARY</description>")
        If blockstart = 0 Then
            'Skin not found. SKIPPING
            MsgBox("Update location in BasicHome.xml not found.  Process aborted!", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        blockstart = blockstart - 21
        'Find the end of the start comment
        CommentStartPosition = InStr(blockstart, strXML, ">")
        blocklen = CommentStartPosition - blockstart + 1
        'Get the Comment used
        BlockStartComment = Mid(strXML, blockstart, blocklen)
        BlockEndComment = "<!--" & Strings.Right(BlockStartComment, 8)

        'Ammend BasicHome.xml
        'Insert Comment + MOD in front of Weather Summary block, and End Comment after Summary block
        NewXML = "<!--sellezo - Clock/Weather MOD -->" & vbNewLine & _
"    " & BlockEndComment

        strXML = Strings.Left(strXML, blockstart - 1) & NewXML & Strings.Right(strXML, Len(strXML) - CommentStartPosition)

        'Get start of Common.Time block from text "<import>common.time.xml</import>"
        blockstart = InStr(strXML, "<import>common.time.xml</import>")
        If blockstart = 0 Then
            'Skin not found. SKIPPING
            MsgBox("Update location in BasicHome.xml not found.  Process aborted!", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' Assumes the comment to close sits exactly 7 characters before the import line.
        blockstart = blockstart - 7
        CommentStartPosition = blockstart
        blocklen = CommentStartPosition - blockstart + 1
        'Get the Comment used
        BlockStartComment = Mid(strXML, blockstart, blocklen)
        BlockEndComment = "--" & BlockStartComment

        'Ammend BasicHome.xml
        'Insert Comment + MOD in front of Common.Time block, and End Comment after Common.Time block
        NewXML = BlockEndComment & vbNewLine & "<!--sellezo - Clock/Weather MOD -->"
        strXML = Strings.Left(strXML, blockstart - 1) & NewXML & Strings.Right(strXML, Len(strXML) - CommentStartPosition)

        File.WriteAllText(BasicHomeFile, strXML)
    End Sub

    Private Sub AllLinked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllLinked.Click
        Linked_Weather = "All"
    End Sub

    Private Sub AmendLinked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmendLinked.Click
        Linked_Weather = "Amend"
    End Sub

    Private Sub AllFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllFull.Click
        Linked_Weather_Full = "All"
    End Sub

    Private Sub AmendFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmendFull.Click
        Linked_Weather_Full = "Amend"
    End Sub

    ''' <summary>
    ''' The mods run only after all downloads end. The clock mod always runs and the summary mod
    ''' only when its box is checked, then the program exits without checking results.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK2.Click
        WeatherImages()
        If cb_WeatherSummaryMOD.Checked = True Then
            WeatherSummaryMOD()
        End If
        ClockWeatherMOD()
        Me.Hide()
        Application.Exit()
    End Sub
End Class
