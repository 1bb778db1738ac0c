''' <summary>
''' The program's start-up as the launcher runs it: "tabla&&&server&&&user&&&encrypted password" on the
''' seeded demo database, with config.ini beside the exe.
''' </summary>
Public Class InicioTests

    <Fact>
    Public Sub Inicio_AbreLaVentanaPrincipalConLaEmpresaEnElTitulo()
        Using demo As New ProgramaDemo()
            Assert.True(demo.EsperarVentana("COMERCIAL DEMO SPA   [ 76123456-0 ]"), "la ventana principal no se abrió")
        End Using
    End Sub

    <Fact>
    Public Sub SinSuFilaObusToken_ElProgramaSeCierra()
        Using demo As New ProgramaDemo()
            Assert.True(demo.EsperarVentana("COMERCIAL DEMO SPA"), "la ventana principal no se abrió")
            demo.Ejecutar("DELETE FROM ObusToken WHERE usuario = 'DEMO'")
            Assert.True(demo.Programa.WaitForExit(60000), "el programa siguió abierto sin sesión")
        End Using
    End Sub

    <Fact>
    Public Sub MensajeYCierreRemotos_PorLaTablaLog()
        Using demo As New ProgramaDemo()
            Assert.True(demo.EsperarVentana("COMERCIAL DEMO SPA"), "la ventana principal no se abrió")
            demo.Ejecutar("UPDATE [Log] SET estado = 2, msg = 'Aviso' WHERE login_id = 'DEMO'")
            Dim mostrado = Function() demo.Ventanas().Any(Function(v) v.Contains("""Información"""))
            Dim limite = Date.Now.AddSeconds(60)
            While Date.Now < limite AndAlso Not mostrado()
                Threading.Thread.Sleep(1000)
            End While
            Assert.True(mostrado(), "el mensaje no se mostró")
            demo.Ejecutar("UPDATE [Log] SET estado = 1 WHERE login_id = 'DEMO'")
            Assert.True(demo.Programa.WaitForExit(120000), "el programa siguió abierto tras el cierre remoto")
        End Using
    End Sub

    <Fact>
    Public Sub TuberiaDelPuntoDeVentaIntegrado_ContestaLaLinea()
        ' A temp folder of its own: under Mono the pipe is the socket CoreFxPipe_<name> there, apart from other programs'.
        Dim carpeta = Path.Combine(Path.GetTempPath(), "tuberia-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(carpeta)
        ' What a killed program leaves there: its socket's file, which no longer serves.
        Dim tuberia = Path.Combine(carpeta, "CoreFxPipe_Sistema de Ventas - 76123456")
        File.WriteAllText(tuberia, "")
        ' Another program's socket, bound at a path that ends in that one (/var/tmp/... ends in /tmp/...).
        Directory.CreateDirectory("/var" & carpeta)
        Using otro As New IO.Pipes.NamedPipeServerStream("/var" & tuberia), demo As New ProgramaDemo(entorno:=New Collections.Generic.Dictionary(Of String, String) From {{"TMPDIR", carpeta}})
            Assert.True(demo.EsperarVentana("COMERCIAL DEMO SPA"), "la ventana principal no se abrió")
            Dim linea = Function(texto As String)
                            ' The server closes its socket after each answer: a client right after one can be reset (README).
                            Threading.Thread.Sleep(500)
                            Using cliente As New IO.Pipes.NamedPipeClientStream(".", tuberia, IO.Pipes.PipeDirection.InOut)
                                cliente.Connect(10000)
                                Call New StreamWriter(cliente) With {.AutoFlush = True}.WriteLine(texto)
                                Return New StreamReader(cliente).ReadLine()
                            End Using
                        End Function
            ' OPEN without its fields is never answered (the window's handler fails before it), so it times out.
            Assert.Equal("ERROR TIEMPO DE ESPERA SUPERADO", linea("OPEN"))
            Assert.StartsWith("OK" & Environment.MachineName & ": ", linea("TEST"))
            ' A client that closes without sending a line leaves the pipe serving the next one.
            Threading.Thread.Sleep(500)
            Using vacio As New IO.Pipes.NamedPipeClientStream(".", tuberia, IO.Pipes.PipeDirection.InOut)
                vacio.Connect(10000)
            End Using
            Dim siguiente = Threading.Tasks.Task.Run(Function() linea("TEST"))
            Assert.True(siguiente.Wait(30000), "la tubería dejó de contestar")
            Assert.StartsWith("OK" & Environment.MachineName & ": ", siguiente.Result)
        End Using
        Directory.Delete(carpeta, True)
        Directory.Delete("/var" & carpeta, True)
    End Sub

End Class

''' <summary>
''' Starts the SQL Server stand-in with 020_SistemadeVentas/Database (the central database answers to
''' both of its names through links in the data folder, and the launcher's session row names this
''' machine), then the program from its build folder on an X display of its own (Xvfb), so that other
''' tests' windows do not count; stops all three on Dispose.
''' </summary>
Public NotInheritable Class ProgramaDemo
    Implements IDisposable

    Private ReadOnly servidor As Process
    Private ReadOnly xvfb As Process
    Private ReadOnly pantalla As String
    Private ReadOnly datos As String = Path.Combine(Path.GetTempPath(), "ventas-tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly puerto As Integer
    Public ReadOnly Programa As Process

    ''' <param name="empresa">T-SQL run on the company database before the start (settings of a test).</param>
    ''' <param name="entorno">Environment variables of the program's process.</param>
    Public Sub New(Optional ByVal empresa As String = "", Optional ByVal entorno As Collections.Generic.Dictionary(Of String, String) = Nothing)
        Dim raiz = BaseDemo.Raiz()
        Dim exe = Path.Combine(raiz, "020_SistemadeVentas", "src", "bin", "Debug", "Sistema de Ventas.exe")
        Assert.True(File.Exists(exe), exe & " no existe: compile 020")

        Dim sonda As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        sonda.Start()
        puerto = CType(sonda.LocalEndpoint, Net.IPEndPoint).Port
        sonda.Stop()

        Directory.CreateDirectory(datos)
        Process.Start("ln", "-s peldarex.db """ & Path.Combine(datos, "prixus.db") & """").WaitForExit()
        Process.Start("ln", "-s prixus_76123456.db """ & Path.Combine(datos, "peldarex_76123456.db") & """").WaitForExit()
        Dim sesion = Path.Combine(datos, "sesion.sql")
        File.WriteAllText(sesion, "USE PELDAREX" & vbLf & "GO" & vbLf &
            "INSERT INTO ObusToken (contrato, usuario, token, host) VALUES (1, 'DEMO', 'demo', '" & Environment.MachineName & "')" & vbLf & "GO" & vbLf &
            "USE Prixus_76123456" & vbLf & "GO" & vbLf & empresa & vbLf & "GO" & vbLf)
        Dim scripts = String.Join(" ", Directory.GetFiles(Path.Combine(raiz, "020_SistemadeVentas", "Database"), "*.sql").OrderBy(Function(f) f).Select(Function(f) """" & f & """"))
        Dim inicio As New ProcessStartInfo("dotnet", """" & Path.Combine(raiz, "stubs", "SqlServer", "bin", "Debug", "SqlServer.dll") & """ --port " & puerto &
                                           " --data """ & datos & """ " & scripts & " """ & sesion & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        servidor = Process.Start(inicio)
        Assert.StartsWith("listening on", servidor.StandardOutput.ReadLine())

        xvfb = Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1280x1024x24 -nolisten tcp") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        pantalla = ":" & xvfb.StandardOutput.ReadLine()

        Dim ec As New EncDec.Clase_EncDec
        ec.a("<CLAVE_ENCRIPTACION>")
        Dim programa As New ProcessStartInfo("mono", """" & exe & """ ""demo&&&127.0.0.1," & puerto & "&&&sa&&&" & ec.EncryptText("demo") & """") With {
            .UseShellExecute = False, .WorkingDirectory = Path.GetDirectoryName(exe)}
        programa.EnvironmentVariables("MONO_IOMAP") = "all"
        programa.EnvironmentVariables("DISPLAY") = pantalla
        For Each variable In If(entorno, New Collections.Generic.Dictionary(Of String, String))
            programa.EnvironmentVariables(variable.Key) = variable.Value
        Next
        Me.Programa = Process.Start(programa)
    End Sub

    ''' <summary>
    ''' True once the program's only window on the display (beside Mono's own "mono" window) is the
    ''' main window, whose title holds texto, on two looks 2 s apart: while Load runs the splash
    ''' screen is open, and a message box would stand beside it.
    ''' </summary>
    Public Function EsperarVentana(ByVal texto As String) As Boolean
        Dim limite = Date.Now.AddMinutes(3)
        Dim vistas = 0
        While Date.Now < limite AndAlso Not Programa.HasExited
            Dim ventanas = Me.Ventanas()
            vistas = If(ventanas.Length = 1 AndAlso ventanas(0).Contains(texto), vistas + 1, 0)
            If vistas = 2 Then Return True
            Threading.Thread.Sleep(2000)
        End While
        Return False
    End Function

    ''' <summary>The program's windows on its display (xwininfo lines), without Mono's own.</summary>
    Public Function Ventanas() As String()
        Dim xwininfo As New ProcessStartInfo("xwininfo", "-display " & pantalla & " -root -children") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(xwininfo)
            Return p.StandardOutput.ReadToEnd().Split(ChrW(10)).Where(Function(l) l.Contains("""") AndAlso Not l.Contains("""mono""")).ToArray()
        End Using
    End Function

    ''' <summary>The rows of a query on the central database, each row's values joined by "|".</summary>
    Public Function Consultar(ByVal sql As String) As Collections.Generic.List(Of String)
        Dim filas As New Collections.Generic.List(Of String)
        Using cn As New SqlClient.SqlConnection("Data Source=127.0.0.1," & puerto & ";Initial Catalog=PELDAREX;User ID=sa;Password=x")
            cn.Open()
            Using lector = New SqlClient.SqlCommand(sql, cn).ExecuteReader()
                While lector.Read()
                    filas.Add(String.Join("|", Enumerable.Range(0, lector.FieldCount).Select(Function(i) lector(i).ToString())))
                End While
            End Using
        End Using
        Return filas
    End Function

    Public Sub Ejecutar(ByVal sql As String)
        Using cn As New SqlClient.SqlConnection("Data Source=127.0.0.1," & puerto & ";Initial Catalog=PELDAREX;User ID=sa;Password=x")
            cn.Open()
            Call New SqlClient.SqlCommand(sql, cn).ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Programa.HasExited Then Programa.Kill()
        Programa.WaitForExit()
        servidor.Kill()
        servidor.WaitForExit()
        xvfb.Kill()
        xvfb.WaitForExit()
        Directory.Delete(datos, True)
    End Sub

End Class
