''' <summary>
''' The point-of-sale grids' queries as the main window builds them (FrmMenuPrincipal.Filtrar_Boletas,
''' FiltrarFrmMovimientosCaja): the program's own ClsEncabezado on the seeded demo database, with the
''' dates turned into text under the es-CL culture that the program sets at start-up.
''' </summary>
Public Class GrillasPuntoVentaTests

    <Fact>
    Public Sub DocumentosPuntoVenta_FiltraPorFechaYEstadoDeImpresion()
        Using bd As New BaseDemo()
            Dim filtro = Function(fecha As Date, flgImp As String)
                             Dim p As New Collections.Generic.Dictionary(Of String, String)
                             p("FecIni") = fecha
                             p("FecFin") = fecha
                             p("Rut") = 0 : p("GruDoc") = 10 : p("CodDoc") = 0 : p("Filtro") = 0 : p("codloc") = 0
                             p("puntoventa") = 1 : p("codpag") = 0 : p("login") = "*" : p("unineg") = 0 : p("FlgImp") = flgImp
                             p("vendedor") = 0 : p("cajero") = 0 : p("Pago") = 0 : p("contab") = -1 : p("Estado") = 0
                             p("numdoc") = "" : p("muestraCompra") = 0
                             Return p
                         End Function
            Dim enc = bd.Nuevo("ClsEncabezado")
            Assert.Equal(3, enc.Lista_DocumentosPV(filtro(Date.Now, "")).Tables(0).Rows.Count)
            Assert.Equal(0, enc.Lista_DocumentosPV(filtro(Date.Now.AddDays(-1), "")).Tables(0).Rows.Count)

            bd.Ejecutar("UPDATE venEncabezado SET flgimp = 'N' WHERE numinv = 3002")
            Dim noImpresos As Data.DataTable = enc.Lista_DocumentosPV(filtro(Date.Now, "N")).Tables(0)
            Assert.Equal(3002L, Convert.ToInt64(noImpresos.Rows.Cast(Of Data.DataRow).Single()("numinv")))
            Assert.Equal(2, enc.Lista_DocumentosPV(filtro(Date.Now, "S")).Tables(0).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub CierresDeCaja_TodosAbiertosYCerrados()
        Using bd As New BaseDemo()
            Dim enc = bd.Nuevo("ClsEncabezado")
            Dim estados = Function(estado As Integer)
                              Dim op As New Collections.Generic.Dictionary(Of String, String)
                              op("FecIni") = Date.Now : op("FecFin") = Date.Now : op("Tipo") = 0 : op("codloc") = 0
                              op("estado") = estado : op("caja") = "0" : op("cajero") = "0"
                              Dim t As Data.DataTable = enc.ListaMovimientosCaja(op).Tables(0)
                              Return String.Join(",", t.Rows.Cast(Of Data.DataRow).Select(Function(r) r("estado").ToString()))
                          End Function
            Assert.Equal("CERRADA,ABIERTA", estados(-1))
            Assert.Equal("ABIERTA", estados(0))
            Assert.Equal("CERRADA", estados(1))
        End Using
    End Sub

End Class

''' <summary>
''' The SQL Server stand-in on the demo scripts (020_SistemadeVentas/Database, the company database
''' under its two names), and the program's assembly with its classes; the thread takes es-CL. The
''' program's module creates a control when first used, so an X display of its own (Xvfb) is set.
''' </summary>
Public NotInheritable Class BaseDemo
    Implements IDisposable

    Private ReadOnly servidor As Process
    Private Shared xvfb As Process
    Private ReadOnly datos As String = Path.Combine(Path.GetTempPath(), "ventas-pv-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly programa As Reflection.Assembly
    Private ReadOnly cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Public ReadOnly StrCon As String

    ''' <summary>The repository's root folder, above this test assembly.</summary>
    Public Shared Function Raiz() As String
        Dim carpeta = Path.GetDirectoryName(New Uri(GetType(BaseDemo).Assembly.CodeBase).LocalPath)
        While Not Directory.Exists(Path.Combine(carpeta, "020_SistemadeVentas"))
            carpeta = Path.GetDirectoryName(carpeta)
        End While
        Return carpeta
    End Function

    Public Sub New()
        Dim raiz = BaseDemo.Raiz()
        ' The program's classes may open the display; a display of its own only when there is none, kept
        ' to the end of the run, since the test host keeps its connection to it.
        If String.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY")) Then
            xvfb = Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1024x768x24 -nolisten tcp") With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Environment.SetEnvironmentVariable("DISPLAY", ":" & xvfb.StandardOutput.ReadLine())
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() xvfb.Kill()
        End If
        programa = Reflection.Assembly.LoadFrom(Path.Combine(raiz, "020_SistemadeVentas", "src", "bin", "Debug", "Sistema de Ventas.exe"))
        ' what the program's start-up (ApplicationEvents.vb) gives the grids and the dialogs under Mono
        For Each parche In {"GridColumns", "ListValues", "FormFocus"}
            Reflection.Assembly.LoadFrom(Path.Combine(raiz, "020_SistemadeVentas", "src", "bin", "Debug", "MonoSerialEvents.dll")) _
                .GetType("MonoSerialEvents." & parche).GetMethod("Register").Invoke(Nothing, Nothing)
        Next
        ' ParametrosVen keeps the parameters read for 60 s (for any database): each test has a database of its own
        programa.GetType("Sistema_de_Ventas.ParametrosVen").GetMethod("InvalidarCacheParametros").Invoke(Nothing, Nothing)

        Dim sonda As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        sonda.Start()
        Dim puerto = CType(sonda.LocalEndpoint, Net.IPEndPoint).Port
        sonda.Stop()
        Directory.CreateDirectory(datos)
        Process.Start("ln", "-s peldarex.db """ & Path.Combine(datos, "prixus.db") & """").WaitForExit()
        Process.Start("ln", "-s prixus_76123456.db """ & Path.Combine(datos, "peldarex_76123456.db") & """").WaitForExit()
        Dim scripts = String.Join(" ", Directory.GetFiles(Path.Combine(raiz, "020_SistemadeVentas", "Database"), "*.sql").OrderBy(Function(f) f).Select(Function(f) """" & f & """"))
        servidor = Process.Start(New ProcessStartInfo("dotnet", """" & Path.Combine(raiz, "stubs", "SqlServer", "bin", "Debug", "SqlServer.dll") & """ --port " & puerto &
                                                      " --data """ & datos & """ " & scripts) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.StartsWith("listening on", servidor.StandardOutput.ReadLine())
        StrCon = "Data Source=127.0.0.1," & puerto & ";Initial Catalog=Prixus_76123456;User ID=sa;Password=x"
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-CL")
    End Sub

    Public Function Nuevo(ByVal clase As String) As Object
        Return Activator.CreateInstance(programa.GetType("Sistema_de_Ventas." & clase), StrCon)
    End Function

    ''' <summary>
    ''' Sets the program's globals (MdlVariables) as its start does for the demo session (company
    ''' 76123456, user DEMO, this stand-in), then creates the form or class named, with no arguments.
    ''' </summary>
    Public Function Formulario(ByVal nombre As String) As Object
        Variable("mi_Servidor") = StrCon.Split(";"c)(0).Substring("Data Source=".Length)
        Variable("usuario") = "sa"
        Variable("pass") = "x"
        Variable("rutempresa") = "76123456"
        Variable("bdempresa") = "Prixus_76123456"
        Variable("login_id") = "DEMO"
        Variable("StrCon") = StrCon
        Return Activator.CreateInstance(programa.GetType("Sistema_de_Ventas." & nombre))
    End Function

    ''' <summary>Reads or writes one of the program's globals (MdlVariables).</summary>
    Public Property Variable(ByVal nombre As String) As Object
        Get
            Return programa.GetType("Sistema_de_Ventas.MdlVariables").GetField(nombre).GetValue(Nothing)
        End Get
        Set(value As Object)
            programa.GetType("Sistema_de_Ventas.MdlVariables").GetField(nombre).SetValue(Nothing, value)
        End Set
    End Property

    Public Sub Ejecutar(ByVal sql As String)
        Using cn As New SqlClient.SqlConnection(StrCon)
            cn.Open()
            Call New SqlClient.SqlCommand(sql, cn).ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Threading.Thread.CurrentThread.CurrentCulture = cultura
        servidor.Kill()
        servidor.WaitForExit()
        Directory.Delete(datos, True)
    End Sub

End Class
