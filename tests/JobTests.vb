Imports System.IO
Imports Xunit

' Each job of the installer as its users run it: the built program under mono, on the display
' that xvfb-run gives, driven from the keyboard by xdotool; the tests of one class run one by one.
Public Class JobTests
    Implements IDisposable

    Private ReadOnly device As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly installed As String = Path.Combine(device, "Lecture", "Datasudf", "current1.wav")
    Private program As Process

    Public Sub New()
        Directory.CreateDirectory(device)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not program.HasExited Then program.Kill()
        program.WaitForExit()
        Directory.Delete(device, True)
    End Sub

    Private Sub Start(ByVal root As String)
        Dim info As New ProcessStartInfo("mono", "Installation2PocketPC.exe") With {.UseShellExecute = False, .WorkingDirectory = AppContext.BaseDirectory}
        info.EnvironmentVariables("RAPI_DEVICE_ROOT") = root
        program = Process.Start(info)
    End Sub

    Private Shared Sub Xdotool(ByVal arguments As String)
        Using tool As Process = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False})
            If Not tool.WaitForExit(30000) Then tool.Kill()
            Assert.True(tool.HasExited AndAlso tool.ExitCode = 0, "xdotool " & arguments)
        End Using
    End Sub

    ' Waits for the window of that title to show and focuses it.
    Private Shared Sub Focus(ByVal title As String)
        Xdotool("search --sync --onlyvisible --name """ & title & """ windowfocus --sync")
    End Sub

    Private Shared Sub Press(ByVal title As String, ByVal keys As String)
        Focus(title)
        Xdotool("key " & keys)
    End Sub

    Private Sub EnterSerial(ByVal serial As String)
        Focus("LectureRecord 2005 Installation")
        Xdotool("type " & serial)
        Xdotool("key Tab space")
    End Sub

    Private Sub Install()
        Start(device)
        EnterSerial("LRS-8371-9482MYX")
        Press("Complete", "Return")
        Assert.True(program.WaitForExit(20000))
        Assert.Equal(File.ReadAllBytes(Path.Combine(AppContext.BaseDirectory, "current1.wav")), File.ReadAllBytes(installed))
    End Sub

    <Fact>
    Public Sub StartOpensTheWindowAndStays()
        Start(device)
        Focus("LectureRecord 2005 Installation")
        Assert.False(program.WaitForExit(2000))
    End Sub

    <Fact>
    Public Sub NoDeviceSaysNotConnectedAndEnds()
        Dim missing As String = Path.Combine(device, "missing")
        Start(missing)
        Press("Not Connected", "Return")
        Assert.True(program.WaitForExit(20000))
        Assert.False(Directory.Exists(missing))
    End Sub

    <Fact>
    Public Sub InstallCopiesTheSettingsFile()
        Install()
    End Sub

    <Fact>
    Public Sub InstallAgainReplacesTheOlderCopy()
        Directory.CreateDirectory(Path.GetDirectoryName(installed))
        File.WriteAllText(installed, "older")
        Install()
    End Sub

    ' A file named Lecture on the device leaves no folder to copy into: the failure is told, not "Complete".
    <Fact>
    Public Sub FailedCopyIsReportedAndTheWindowStays()
        File.WriteAllText(Path.Combine(device, "Lecture"), "")
        Start(device)
        EnterSerial("LRS-8371-9482MYX")
        Press("Not Copied", "Return")
        Assert.False(program.WaitForExit(2000))
    End Sub

    ' The serial in lower case is wrong too: the check is case sensitive.
    <Fact>
    Public Sub WrongSerialIsRefusedAndTheWindowStays()
        Start(device)
        EnterSerial("lrs-8371-9482myx")
        Press("Installation2PocketPC", "Return")
        Assert.False(program.WaitForExit(2000))
        Assert.Empty(Directory.GetFileSystemEntries(device))
    End Sub

    <Fact>
    Public Sub QuitEndsAtOnce()
        Start(device)
        Press("LectureRecord 2005 Installation", "Tab Tab space")
        Assert.True(program.WaitForExit(20000))
        Assert.Empty(Directory.GetFileSystemEntries(device))
    End Sub

End Class
