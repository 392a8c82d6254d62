' Test helper: a fresh copy of the stand-in install (stubs/install) for one test, found the way
' the programs find it: the registry value InstallPath, %ProgramData% for the skin path, %temp%.
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32

Public Module StandIn
    Public Const InstallKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\MediaPortal"

    ''' <summary>The repository's top folder, found upwards from the test assembly.</summary>
    Public Function Top() As String
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(folder, "stubs"))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return folder
    End Function

    ''' <summary>Copies the stand-in install to a new folder and points the registry, ProgramData
    ''' and temp at it.</summary>
    Public Function Prepare() As String
        Dim work As String = Path.Combine(Path.GetTempPath(), "standin-" & Guid.NewGuid().ToString("N"))
        FileIO.FileSystem.CopyDirectory(Path.Combine(Top(), "stubs", "install"), work)
        Directory.CreateDirectory(Path.Combine(work, "temp"))
        Registry.SetValue("HKEY_LOCAL_MACHINE\" & InstallKey, "InstallPath", work)
        Environment.SetEnvironmentVariable("ProgramData", Path.Combine(work, "data"))
        Environment.SetEnvironmentVariable("temp", Path.Combine(work, "temp"))
        Return work
    End Function

    ''' <summary>Closes a form as its user would and returns the error that its FormClosed
    ''' handler raised: Mono starts no batch file.</summary>
    Public Function CloseReportingError(ByVal form As Form) As Exception
        Dim failure As Exception = Nothing
        Dim handler As Threading.ThreadExceptionEventHandler = Sub(sender, e) failure = e.Exception
        AddHandler Application.ThreadException, handler
        form.Close()
        RemoveHandler Application.ThreadException, handler
        Return failure
    End Function

    Public Function Skin(ByVal work As String) As String
        Return Path.Combine(work, "data", "skin", "StreamedMP")
    End Function
End Module
