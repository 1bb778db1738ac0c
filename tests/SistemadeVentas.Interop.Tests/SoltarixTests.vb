''' <summary>
''' The integrated terminal's dialog of 020 (Frm_Soltarix) as FrmMenuSoltaRix opens it, on the terminal
''' stand-in (stubs/SoltarixTerminal) at the other end of a socat pseudo-terminal pair.
''' </summary>
Public Class SoltarixTests

    <Fact>
    Public Sub Cierre_PorElTerminal()
        Dim carpeta = Path.Combine(Path.GetTempPath(), "soltarix-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(carpeta)
        Dim iniciados As New List(Of Diagnostics.Process)
        Try
            ' socat links the two ends of a pseudo-terminal pair as pos and equipo inside the
            ' folder.
            iniciados.Add(Diagnostics.Process.Start("socat", $"pty,raw,echo=0,link={carpeta}/pos pty,raw,echo=0,link={carpeta}/equipo"))
            Dim limite = Date.Now.AddSeconds(10)
            ' Waits up to 10 seconds for the equipo link before the terminal program is pointed at
            ' it.
            While Not File.Exists(carpeta & "/equipo") AndAlso Date.Now < limite
                Threading.Thread.Sleep(50)
            End While
            iniciados.Add(Diagnostics.Process.Start("mono", $"""{Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SoltarixTerminal.exe")}"" {carpeta}/equipo"))
            ' Gives the terminal program time to open its end before the dialog talks to it.
            Threading.Thread.Sleep(1500)
            Dim raiz = AppDomain.CurrentDomain.BaseDirectory
            While Not Directory.Exists(Path.Combine(raiz, "020_SistemadeVentas"))
                ' BaseDirectory ends with "/", and GetDirectoryName would only strip that slash,
                ' so it is trimmed first to climb one level each time.
                raiz = Path.GetDirectoryName(raiz.TrimEnd("/"c))
            End While
            Dim programa = Reflection.Assembly.LoadFrom(Path.Combine(raiz, "020_SistemadeVentas", "src", "bin", "Debug", "Sistema de Ventas.exe"))
            Dim dialogo = programa.GetType("Sistema_de_Ventas.Frm_Soltarix")
            ' as FrmMenuSoltaRix's close button: function 103
            Dim cierre = dialogo.GetMethod("ReturnResponse").Invoke(Activator.CreateInstance(dialogo, 103, 0L, 0, "", "", False, True, 0, "", "", carpeta & "/pos"), Nothing)
            Assert.Equal("103", cierre.Item1)
        Finally
            For Each p In iniciados
                If Not p.HasExited Then p.Kill()
                ' Each process gets up to 5 seconds to exit before the folder is deleted.
                p.WaitForExit(5000)
            Next
            Directory.Delete(carpeta, True)
        End Try
    End Sub

End Class
