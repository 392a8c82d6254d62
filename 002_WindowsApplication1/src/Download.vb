Imports System.IO
Imports System.Net

Public Class Download
    Private Sub DownloadFile(ByVal strURL As String, _
        ByVal strSavePath As String)

        ' Create a new WebClient instance.
        Using myWebClient As New WebClient()
            myWebClient.DownloadFile(strURL, strSavePath)
        End Using

    End Sub
    ''' <summary>
    ''' Checks whether target resolves to a location under the base folder. It compares full paths
    ''' as text against the base plus a trailing separator, so C:\app2 does not count as inside
    ''' C:\app\. An empty base means the current directory.
    ''' </summary>
    Private Function IsInsideFolder(ByVal basePath As String, ByVal target As String) As Boolean
        Dim baseFull As String
        If String.IsNullOrEmpty(basePath) Then
            baseFull = Directory.GetCurrentDirectory()
        Else
            baseFull = Path.GetFullPath(basePath)
            ' A base without a trailing separator is treated as a file and replaced by its parent,
            ' so C:\app becomes C:\.
            If Not baseFull.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                baseFull = Path.GetDirectoryName(baseFull)
            End If
        End If
        If Not baseFull.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            baseFull &= Path.DirectorySeparatorChar
        End If
        Dim targetFull As String = Path.GetFullPath(target)
        Return targetFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
    End Function
    Public Sub Install_Item(ByVal url As String, ByVal path As String, ByRef bar As ProgressBar)
        ' The download list at url holds one line per file: url;relative path;md5.
        Using client As New WebClient()
            Extract(client.DownloadString(url), path, bar)
        End Using
    End Sub
    ''' <summary>
    ''' Reads each record as url, relative path and MD5, skips paths resolving outside the folder,
    ''' and downloads only files whose local hash differs.
    ''' </summary>
    Public Sub Extract(ByRef filecontent As String, ByVal path As String, ByRef bar As ProgressBar)
        Dim sr As StringReader = New StringReader(filecontent)
        Dim delimits(1) As String

        delimits(0) = ";"
        ' Both characters split fields, so a record may use either separator.
        delimits(1) = "|"
        Dim fields() As String
        Dim url As String
        Dim savePath As String
        Dim current_MD5 As String
        Dim external_MD5 As String

        Dim common As New Common

        If bar.Visible = False Then
            bar.Visible = True
        End If
        bar.Value = 0
        bar.Step = 1
        ' Maximum counts ';' characters rather than lines. For example, two lines of three fields
        ' split into five parts, which gives 4.
        bar.Maximum = UBound(Split(filecontent, delimits(0)))

        Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(sr)
            parser.SetDelimiters(delimits)

            While Not parser.EndOfData
                fields = parser.ReadFields()
                bar.PerformStep()
                If bar.Value > bar.Maximum Then bar.Value = bar.Maximum
                bar.Refresh()
                url = fields(0)
                ' This is plain concatenation, so path needs a trailing separator for fields(1) to
                ' land inside it.
                savePath = path & fields(1)
                If Not IsInsideFolder(path, savePath) Then Continue While
                external_MD5 = fields(2).ToLower
                ' md5_file returns an empty string for a missing file, so new files differ from a
                ' listed hash and get downloaded.
                current_MD5 = MD5.md5_file(savePath).ToLower
                If external_MD5 <> current_MD5 Then
                    'File version changed or new file -> download
                    DownloadFile(url, savePath)
                End If
            End While
        End Using
        ' Pauses one second before returning, while the UI stays responsive.
        common.wait(1000)

    End Sub

End Class
