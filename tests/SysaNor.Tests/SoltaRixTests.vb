''' <summary>
''' Drives the SoltaRix dialog end to end against a terminal program reached through a
''' pseudo-terminal pair. When DISPLAY is empty it starts Xvfb on a random display from :200 to :299
''' and exports it, since the dialog needs a screen. socat links two pty ends into a fresh temp
''' folder, and the test waits up to 5 seconds (100 checks, 50 ms apart) for the device link. It
''' then runs SoltarixTerminal.exe under mono on that link and expects code 103 back through the
''' host link. Every started process is killed afterwards, waiting up to 5 seconds each.
''' </summary>
Public Class SoltaRixTests

    ''' <summary>
    ''' The dialog polls the terminal stand-in, sends the close and hands back its function code.
    ''' It needs a display: without DISPLAY the test starts its own Xvfb.
    ''' </summary>
    <Fact>
    Public Sub CloseThroughTheDialogReturnsTheCloseCode()
        Dim folder = Path.Combine(Path.GetTempPath(), "pty-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim hostPort = Path.Combine(folder, "host")
        Dim devicePort = Path.Combine(folder, "device")
        Dim started As New List(Of Process)
        Try
            If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY")) Then
                Dim display = ":" & (200 + New Random().Next(100))
                started.Add(Process.Start("Xvfb", display & " -nolisten tcp"))
                Environment.SetEnvironmentVariable("DISPLAY", display)
            End If
            started.Add(Process.Start("socat", $"pty,raw,echo=0,link={hostPort} pty,raw,echo=0,link={devicePort}"))
            For i = 1 To 100
                If File.Exists(devicePort) Then Exit For
                Thread.Sleep(50)
            Next
            started.Add(Process.Start("mono", $"""{Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SoltarixTerminal.exe")}"" {devicePort}"))
            Thread.Sleep(1500)

            Dim result = New SoltaRix(103, 0, 0, "", "", False, True, 0, "", "", hostPort).ReturnResponse()

            Assert.Equal("103", result.Item1)
        Finally
            For Each p In started
                If Not p.HasExited Then p.Kill()
                p.WaitForExit(5000)
            Next
        End Try
    End Sub

End Class
