Imports System.Diagnostics

Public Class Common
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Spins until the time passes, calling DoEvents so the form still repaints and handles input
    ''' meanwhile.
    ''' </summary>
    Public Sub wait(ByVal milliseconds As Long)
        Dim stopwatch As New Stopwatch()
        stopwatch.Start()
        While stopwatch.Elapsed.TotalMilliseconds < milliseconds
            Application.DoEvents()
        End While
        stopwatch.Stop()
    End Sub
End Class
