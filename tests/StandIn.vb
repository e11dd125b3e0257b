Imports System.Diagnostics
Imports System.IO
Imports Xunit

''' <summary>Starts the stand-in FENBEDOR web service on port 8091 and keeps what it prints.</summary>
Public Class StandIn
    Implements IDisposable

    Public Const ServiceUrl As String = "http://127.0.0.1:8091/FENBEDOR_WS/Service.asmx"
    ''' <summary>
    ''' This assumes the stub's output folder mirrors the test output folder: .../tests/bin/Debug/
    ''' becomes .../stubs/FENBEDOR_WS/bin/Debug/. A path without "tests/bin" is left unchanged.
    ''' </summary>
    Public Shared ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory.Replace(Path.Combine("tests", "bin"), Path.Combine("stubs", "FENBEDOR_WS", "bin"))
    Private ReadOnly output As New Text.StringBuilder()
    Private ReadOnly service As Process

    Public Sub New()
        service = New Process()
        service.StartInfo = New ProcessStartInfo(Path.Combine(Folder, "FENBEDOR_WS.exe"), "8091") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        AddHandler service.OutputDataReceived, AddressOf Keep
        service.Start()
        ' BeginOutputReadLine needs both RedirectStandardOutput and a process that has already
        ' started. Each line the process prints then reaches Keep.
        service.BeginOutputReadLine()
        ' The constructor returns only once the host has printed that its listener has started. If
        ' that never happens within 30 seconds, it throws instead.
        WaitFor("listening")
    End Sub

    Private Sub Keep(ByVal sender As Object, ByVal e As DataReceivedEventArgs)
        ' Keep runs on another thread while the tests read Printed, so both lock the same builder.
        SyncLock output
            ' e.Data is Nothing at the end of the stream, which appends one empty line.
            output.AppendLine(e.Data)
        End SyncLock
    End Sub

    Public ReadOnly Property Printed As String
        Get
            SyncLock output
                Return output.ToString()
            End SyncLock
        End Get
    End Property

    ''' <summary>Waits until the stand-in prints text, past the first <paramref name="from"/> characters.</summary>
    Public Sub WaitFor(ByVal text As String, Optional ByVal from As Integer = 0)
        Dim until As Date = Now.AddSeconds(30)
        ' The text is searched for every 100 ms, starting at from. Passing a Printed.Length taken
        ' before an action skips matches printed earlier.
        While Printed.IndexOf(text, from) < 0
            If Now > until Then Throw New TimeoutException("the stand-in never printed " & text & ":" & vbLf & Printed)
            Threading.Thread.Sleep(100)
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        service.Kill()
    End Sub

End Class

<CollectionDefinition("FENBEDOR_WS")>
Public Class StandInCollection
    Implements ICollectionFixture(Of StandIn)
End Class
