Public Class SerialEventsTests
    Implements IDisposable

    Private ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "serial-tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly socat As Diagnostics.Process
    Private WithEvents SerialPort1 As New SerialPort()
    Private ReadOnly recibido As New Threading.ManualResetEventSlim()
    Private mensaje As String

    ''' <summary>A pseudo-terminal pair: the program's end (pos) and the terminal's end (equipo).</summary>
    Public Sub New()
        Directory.CreateDirectory(carpeta)
        socat = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("socat",
            "pty,raw,echo=0,link=" & carpeta & "/pos pty,raw,echo=0,link=" & carpeta & "/equipo") With {.UseShellExecute = False})
        Dim limite = Date.Now.AddSeconds(10)
        While Not (File.Exists(carpeta & "/pos") AndAlso File.Exists(carpeta & "/equipo")) AndAlso Date.Now < limite
            Threading.Thread.Sleep(50)
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SerialPort1.Close()
        socat.Kill()
        socat.WaitForExit()
        Directory.Delete(carpeta, True)
    End Sub

    ''' <summary>As FrmPtbk's handler: the rest of the frame is given 100 ms, then all of it is read.</summary>
    Private Sub SerialPort1_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Threading.Thread.Sleep(100)
        mensaje &= CType(sender, SerialPort).ReadExisting()
        recibido.Set()
    End Sub

    ''' <summary>FrmPtbk opens its port and waits for the terminal's ACK and reply through DataReceived.</summary>
    <Fact>
    Public Sub DataReceived_IsRaisedForWhatTheTerminalSends()
        MonoSerialEvents.SerialEvents.Register()
        SerialPort1.PortName = carpeta & "/pos"
        SerialPort1.BaudRate = 115200
        SerialPort1.Open()
        Using equipo As New FileStream(carpeta & "/equipo", FileMode.Open, FileAccess.Write)
            equipo.Write({6, 2, 65, 3}, 0, 4)
            equipo.Flush()
            Assert.True(recibido.Wait(5000), "DataReceived was not raised")
            Assert.Equal(Chr(6) & Chr(2) & "A" & Chr(3), mensaje)

            ' After Close and a new Open the port is served again, once.
            SerialPort1.Close()
            SerialPort1.Open()
            recibido.Reset()
            mensaje = ""
            equipo.Write({21}, 0, 1)
            equipo.Flush()
            Assert.True(recibido.Wait(5000), "DataReceived was not raised after a new Open")
            Assert.Equal(Chr(21), mensaje)
        End Using
    End Sub

End Class
