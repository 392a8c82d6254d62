' Writes two MovingPictures fanart skin XML files into the current MediaPortal skin folder, sizing
' the list view to the row count chosen in Size. Accept runs Process and then exits the
' application, which closes the form. Process fills the [posY] and [height] placeholders in
' resource templates and overwrites the files. When the form closes, Housekeeping's delayed
' cleanup batch file runs.
#Region "Imports"

Imports System.IO

#End Region

Public Class MovingPictures_List_View

    Private Sub Process()
        Dim Common As New Common, myPath As String = ""

        myPath = Common.GetSkinPath 'get current skin path used by MediaPortal

        Dim Adjustment As Integer

        '************************************************
        '* Process MovingPictures Fanart List View skin *
        '************************************************

        'facade
        Dim moving_backdrops As String
        moving_backdrops = My.Resources.movingpictures_fanart_facade

        Dim new_y_position As Integer, new_height As Integer
        'adjust facade
        'Row Width = 42
        'factor = (X - 5) * Width
        'Change height settings
        'Height = 250 + ((Row Count - 5) * Row Height)
        Adjustment = (Size.Value - 5) * 42 : new_y_position = 465 - Adjustment
        ' Example: Size.Value = 7 gives 2 * 42 = 84 and posY 465 - 84 = 381, then 2 * 45 = 90 and
        ' height 250 + 90 = 340; values below 5 shrink the list instead.
        Adjustment = (Size.Value - 5) * (40 + 5) : new_height = 250 + Adjustment 'Adjusted Cover height + Default Text Area Height
        ' Str puts a leading space before non-negative numbers, so LTrim removes it before the
        ' number is placed in the XML.
        moving_backdrops = moving_backdrops.Replace("[posY]", LTrim(Str(new_y_position)))
        moving_backdrops = moving_backdrops.Replace("[height]", LTrim(Str(new_height)))
        ' False overwrites any existing file; if GetSkinPath returned an empty string, the bare
        ' file name is resolved against the working directory.
        My.Computer.FileSystem.WriteAllText(String.Concat(myPath, "movingpictures.fanart.facade.xml"), moving_backdrops, False)

        moving_backdrops = My.Resources.movingpictures_fanart_background_overlays
        ' Reuses new_y_position from the facade calculation, so both files get the same top edge;
        ' for Size.Value = 7 the height is 210 + 86 = 296.
        Adjustment = (Size.Value - 5) * (39 + 4) : new_height = 210 + Adjustment
        moving_backdrops = moving_backdrops.Replace("[posY]", LTrim(Str(new_y_position)))
        moving_backdrops = moving_backdrops.Replace("[height]", LTrim(Str(new_height)))
        My.Computer.FileSystem.WriteAllText(String.Concat(myPath, "movingpictures.fanart.background.overlays.xml"), moving_backdrops, False)

    End Sub

    Private Sub Accept_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Accept.Click

        Process()

        Application.Exit()

    End Sub

    Private Sub MovingPictures_List_View_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed

        Dim Housekeeping As New Housekeeping

        Housekeeping.HouseKeeping()

    End Sub

End Class
