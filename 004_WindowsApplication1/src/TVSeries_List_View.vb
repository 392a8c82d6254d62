Public Class TVSeries_List_View

    Private Sub Process()
        Dim common As New Common
        Dim SkinPath As String
        SkinPath = common.GetSkinPath()
        Dim t As String = My.Resources.TVSeries_Fanart_Facade

        Dim posY, comment As Integer
        ' Size ranges 5–15; at the default 10 rows, posY = 255, height = 425 and height1 = 465.
        posY = 465 - (Size.Value - 5) * 42
        comment = 210 + (Size.Value - 5) * 43
        ' Str$ pads non-negative numbers with a leading space, which LTrim removes.
        t = t.Replace("[posY]", LTrim(Str$(posY)))
        t = t.Replace("[height]", LTrim(Str$(comment)))
        comment = 250 + (Size.Value - 5) * 43
        t = t.Replace("[height1]", LTrim(Str$(comment)))

        ' update the TVSeries.Fanart.Facade.xml file
        My.Computer.FileSystem.WriteAllText(SkinPath & "TVSeries.Fanart.Facade.xml", t, False)


    End Sub

    Private Sub Accept_Click(sender As Object, e As EventArgs) Handles Accept.Click

        Call Process()
        Application.Exit()
    End Sub

    Private Sub TVSeries_List_View_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' execute the House Keeping Process
        Dim STask As New Housekeeping
        STask.HouseKeeping()
    End Sub

End Class
