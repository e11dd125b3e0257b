Imports System.Diagnostics
Imports System.IO
Imports Xunit

''' <summary>Runs JALNELIO.exe as its users do, against the stand-in service, on the display.</summary>
<Collection("FENBEDOR_WS")>
Public Class UpdateTests

    Private Const Downloaded As String = "/BACKUP/FENBEDOR/FENBEDOR.exe"
    Private ReadOnly Ini As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EBI.ini")
    Private ReadOnly Served As String = Path.Combine(StandIn.Folder, "Update", "FENBEDOR.exe")
    Private ReadOnly standIn As StandIn

    Public Sub New(ByVal standIn As StandIn)
        Me.standIn = standIn
        Directory.CreateDirectory("/BACKUP/FENBEDOR")
        File.Delete(Downloaded)
        ' The stand-in's own ini names the service as localhost: the updater must take it over.
        File.WriteAllText(Ini, "URL1 = " & StandIn.ServiceUrl & vbLf & "URL2 = " & StandIn.ServiceUrl & vbLf)
    End Sub

    Private Function Start() As Process
        Dim updater As New Process()
        updater.StartInfo = New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "JALNELIO.exe")) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        updater.Start()
        Return updater
    End Function

    Private Shared Function Xdotool(ByVal args As String) As String
        Dim tool As Process = Process.Start(New ProcessStartInfo("timeout", "60 xdotool " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim printed As String = tool.StandardOutput.ReadToEnd()
        tool.WaitForExit()
        Return printed.Trim()
    End Function

    ''' <summary>Ends the process and returns what it and the FENBEDOR.exe it launched printed.</summary>
    Private Shared Function Finish(ByVal updater As Process) As String
        Dim ended As Boolean = updater.WaitForExit(120000)
        If Not ended Then updater.Kill()
        Assert.True(ended, "JALNELIO.exe did not end")
        Return updater.StandardOutput.ReadToEnd()
    End Function

    <Fact>
    Public Sub UpdateDownloadsRefreshesTheIniAndLaunchesFenbedor()
        Dim printed As String = Finish(Start())

        Assert.Equal(File.ReadAllBytes(Served), File.ReadAllBytes(Downloaded))
        Assert.Contains("FENBEDOR started from", printed)
        Dim own As String() = File.ReadAllLines(Path.Combine(StandIn.Folder, "Service.ini"))
        Assert.Equal(New String() {own(3), own(4)}, File.ReadAllLines(Ini))
    End Sub

    ''' <summary>Clicks the visible window, a button among them, whose name fits, once it is shown.</summary>
    Private Shared Sub Click(ByVal windowName As String)
        Dim window As String = Xdotool("search --sync --onlyvisible --name " & windowName)
        Assert.True(window <> "", windowName & " was never shown")
        Xdotool("mousemove --window " & window & " 5 3 click 1")
    End Sub

    ''' <summary>The first download finds no file: its error is shown and the form stays open; then its button is clicked.</summary>
    Private Function ClickAfterFailedDownload(ByVal buttonName As String) As String
        Dim updater As Process
        Dim printedBefore As Integer = standIn.Printed.Length
        File.Move(Served, Served & ".off")
        Try
            updater = Start()
            standIn.WaitFor("GET /FENBEDOR_WS/Update/FENBEDOR.exe 404", printedBefore)
            Click("^OK$")
        Finally
            File.Move(Served & ".off", Served)
        End Try
        ' Mono writes the buttons' texts into WM_NAME as UTF-8 bytes, so they are found by their ASCII ends.
        Click(buttonName)
        Return Finish(updater)
    End Function

    <Fact>
    Public Sub IptalClosesTheFormAndLaunchesFenbedor()
        File.Copy(Served, Downloaded)
        Assert.Contains("FENBEDOR started from", ClickAfterFailedDownload("ptal$"))
    End Sub

    <Fact>
    Public Sub GuncelleRunsTheDownloadAgain()
        Dim printed As String = ClickAfterFailedDownload("ncelle$")
        Assert.Equal(File.ReadAllBytes(Served), File.ReadAllBytes(Downloaded))
        Assert.Contains("FENBEDOR started from", printed)
    End Sub

    <Fact>
    Public Sub AFailedWriteIsShownAndGuncelleWritesAgain()
        Process.Start("ln", "-s /dev/full " & Downloaded).WaitForExit()
        Dim updater As Process = Start()
        Click("^OK$")
        File.Delete(Downloaded)
        Click("ncelle$")
        Dim printed As String = Finish(updater)
        Assert.Equal(File.ReadAllBytes(Served), File.ReadAllBytes(Downloaded))
        Assert.Contains("FENBEDOR started from", printed)
    End Sub

End Class
