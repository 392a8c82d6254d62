''' <summary>
''' On Accept, fills the embedded facade template's placeholders from the Size control and writes
''' the result into the StreamedMP skin folder. Closing the form then starts the temp cleanup.
''' </summary>
Public Class TVSeries_List_View

    Private Sub Process()
        Dim common As New Common
        Dim SkinPath As String
        SkinPath = common.GetSkinPath()
        Dim facade As String = My.Resources.TVSeries_Fanart_Facade

        Dim posY, height As Integer
        ' Size 5 gives posY 465, height 210 and height1 250. Size 7 gives 381, 296 and 336.
        posY = 465 - (Size.Value - 5) * 42
        height = 210 + (Size.Value - 5) * 43
        ' Str$ puts a leading space before non-negative numbers, and LTrim removes it.
        facade = facade.Replace("[posY]", LTrim(Str$(posY)))
        facade = facade.Replace("[height]", LTrim(Str$(height)))
        height = 250 + (Size.Value - 5) * 43
        facade = facade.Replace("[height1]", LTrim(Str$(height)))

        ' update the TVSeries.Fanart.Facade.xml file
        My.Computer.FileSystem.WriteAllText(SkinPath & "TVSeries.Fanart.Facade.xml", facade, False)


    End Sub

    Private Sub Accept_Click(sender As Object, e As EventArgs) Handles Accept.Click

        Call Process()
        ' Exiting closes the form, which raises FormClosed and runs the cleanup.
        Application.Exit()
    End Sub

    Private Sub TVSeries_List_View_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' execute the House Keeping Process
        Dim Housekeeping As New Housekeeping
        Housekeeping.HouseKeeping()
    End Sub

End Class
