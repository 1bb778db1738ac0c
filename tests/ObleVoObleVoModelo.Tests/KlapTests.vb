''' <summary>
''' Runs the Klap API stand-in (stubs/KlapApi) on the port of the appsettings.json shipped beside
''' the form (KLAP.API.BaseUrlQA) and the SQL Server stand-in with 009's Transaction_Callback on a
''' free port, and kills both at the end. The windows need a display (xvfb-run).
''' </summary>
Public NotInheritable Class StandIns
    Implements IDisposable

    ''' <summary>
    ''' Every process Iniciar starts is kept here so that Dispose can end it.
    ''' </summary>
    Private ReadOnly _procesos As New List(Of Process)
    Public ReadOnly ConnectionString As String

    Public Sub New()
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        ' Walks up from the output folder to the folder holding Enterprise.sln, so that the stubs
        ' and scripts are found by paths relative to the repository.
        While Not File.Exists(Path.Combine(dir, "Enterprise.sln"))
            dir = Path.GetDirectoryName(dir)
        End While
        ' appsettings.json is read from the test's own output folder, not from the repository
        ' root, so the port matches the file the form reads.
        Dim settings = Newtonsoft.Json.Linq.JObject.Parse(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "appsettings.json")))
        ' The KlapApi process gets only one argument: the port of the BaseUrlQA URL.
        Iniciar(Path.Combine(dir, "stubs/KlapApi/bin/Debug/KlapApi.dll"), New Uri(settings.SelectToken("KLAP.API.BaseUrlQA").ToString()).Port.ToString())

        ' Binding to port 0 makes the system choose a free port. The listener is stopped again at
        ' once so that the SqlServer process can bind that port.
        Dim sondeo As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        sondeo.Start()
        Dim puerto As Integer = CType(sondeo.LocalEndpoint, Net.IPEndPoint).Port
        sondeo.Stop()
        Iniciar(Path.Combine(dir, "stubs/SqlServer/bin/Debug/SqlServer.dll"),
                $"--port {puerto} --data ""{Path.Combine(Path.GetTempPath(), "klap-sql-" & Guid.NewGuid().ToString("N"))}"" ""{Path.Combine(dir, "009_ZalvoFen/Database/Transaction_Callback.sql")}""")
        ' This is the catalog and port that the callback handler and the vouchers dialog are
        ' pointed at in DialogListsTheTerminalSalesAndVoidsOne.
        ConnectionString = $"Data Source=127.0.0.1,{puerto};Initial Catalog=Klap_Api;User ID=sa;Password=x"
    End Sub

    Private Sub Iniciar(dll As String, argumentos As String)
        Dim p = Process.Start(New ProcessStartInfo("dotnet", $"""{dll}"" {argumentos}") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        _procesos.Add(p)
        Dim line As String
        Do
            ' Blocks until the child writes a line containing "listening", so callers only run
            ' once the server accepts connections. A child that exits first ends the loop when
            ' ReadLine returns Nothing.
            line = p.StandardOutput.ReadLine()
        Loop Until line Is Nothing OrElse line.Contains("listening")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In _procesos
            ' Kill on a process that has already exited throws, so the process is checked first.
            If Not p.HasExited Then p.Kill()
        Next
    End Sub
End Class

''' <summary>
''' As an xUnit class fixture, one StandIns is created for all tests of this class and disposed
''' after the last one, so both tests share the same servers and database.
''' </summary>
Public Class KlapTests
    Implements IClassFixture(Of StandIns)

    Private ReadOnly _standIns As StandIns

    Public Sub New(standIns As StandIns)
        _standIns = standIns
    End Sub

    ''' <summary>
    ''' Opens the Klap form modally for one operation, requires it to end with OK and returns its
    ''' response. As the tests use it, tipo 1 makes a sale of monto and 2 voids the sale of idCaja.
    ''' </summary>
    Private Shared Function Ejecutar(tipo As Integer, idCaja As String, monto As Long, Optional terminal As String = "T09") As ZalvoFen.Modelos.KlapCallbackPayload
        Using frm As New Global.ObleVo.Modelo.Klap(tipo, 4, monto, terminal, "key", terminal, idCaja, "", "token", 1, 1, 1, 1, 0,
                                                   1, "", "", 1, "", "", "")
            Assert.Equal(DialogResult.OK, frm.ShowDialog())
            Return frm.GetResponse()
        End Using
    End Function

    <Fact>
    Public Sub VoidOfUnknownOrVoidedSaleIsNotSuccessful()
        ' A sale and its void come first, so the next void meets a sale that is already voided.
        Ejecutar(1, "20261214130000", 100)
        Ejecutar(2, "20261214130000", 100)

        Dim otraVez = Ejecutar(2, "20261214130000", 100)
        ' This idCaja was never sold, so the void has nothing to find.
        Dim desconocida = Ejecutar(2, "19990101000000", 100)

        Assert.False(otraVez.IsSuccessful)
        Assert.Equal("La transacción ya fue anulada", otraVez.Mensaje)
        Assert.False(desconocida.IsSuccessful)
        Assert.Contains("no encontrada", desconocida.Mensaje)
    End Sub

    ''' <summary>
    ''' Drives KlapVouchersReports as a user would: Obtener Ventas, tick the first sale, Anular Pago,
    ''' answering every message box with Yes. The sale's codes come from its callback, stored through
    ''' ProcessCallback (KLAP_CONNECTION_STRING points the dialog at that database). The clicks are
    ''' posted, so that their message boxes run outside the timer's tick.
    ''' </summary>
    <Fact>
    Public Sub DialogListsTheTerminalSalesAndVoidsOne()
        ' Two sales on terminal T10, so the dialog has two rows to list. The second is the one
        ' that goes through ProcessCallback.
        Ejecutar(1, "20261214140000", 1200, "T10")
        Dim venta = Ejecutar(1, "20261214140100", 3400, "T10")
        ' The handler's configuration and the dialog's environment variable both point at the
        ' fixture's database.
        ZalvoFen.Configuracion.KlapConfig.Instance.ConnectionString = _standIns.ConnectionString
        Environment.SetEnvironmentVariable("KLAP_CONNECTION_STRING", _standIns.ConnectionString)
        ' The callback copies the sale's own transaction id, last digits, multicaja and
        ' authorization codes, so the stored row matches what the API knows.
        Dim callback As New Newtonsoft.Json.Linq.JObject From {
            {"estado", 1}, {"mensaje", venta.Mensaje}, {"origen", 4}, {"id_transaccion", venta.IdTransaccion}, {"id_terminal", "T10"},
            {"metodo_pago", 1}, {"monto", 3400}, {"cuotas", 1}, {"monto_cuotas", 3400}, {"categoria_pago", 2}, {"entidad_pago", 31},
            {"ultimos_digitos", venta.UltimosDigitos}, {"codigo_multicaja", venta.CodigoMulticaja},
            {"codigo_autorizacion", venta.CodigoAutorizacion}, {"voucher", ""}}
        Assert.True(ZalvoFen.Cliente.KlapCallbackHandler.ProcessCallback(callback.ToString()).Success)
        Dim avisos As New List(Of String)
        Dim ventas As New List(Of String)

        Using dlg As New KlapVouchersReports(_standIns.ConnectionString, "token", "key", 4, "T10")
            Dim grilla = CType(dlg.Controls.Find("dgvSales", True)(0), DataGridView)
            ' Records the IdTransaccion column of every real row, joined by spaces, each time the
            ' grid is read.
            Dim leer = Sub() ventas.Add(String.Join(" ", grilla.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells("IdTransaccion").Value)))
            Dim paso As Integer = 0
            Dim reloj As New Timer With {.Interval = 100}
            AddHandler reloj.Tick,
                Sub()
                    ' Any open form other than the dialog and the Klap form is taken as a message
                    ' box.
                    Dim aviso = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot dlg AndAlso TypeOf f IsNot Global.ObleVo.Modelo.Klap)
                    If aviso IsNot Nothing Then
                        avisos.Add(aviso.Text)
                        ' Setting DialogResult on a modal form closes it.
                        aviso.DialogResult = DialogResult.Yes
                    ElseIf paso = 0 Then
                        paso = 1
                        CType(dlg.Controls.Find("btnGetSales", True)(0), Button).PerformClick()
                    ElseIf paso = 1 AndAlso avisos.Count = 1 Then
                        paso = 2
                        leer()
                        grilla.Rows(0).Cells(0).Value = True
                        dlg.BeginInvoke(New Action(AddressOf CType(dlg.Controls.Find("btnAnnulment", True)(0), Button).PerformClick))
                    ElseIf paso = 2 AndAlso avisos.Count >= 3 AndAlso {"Éxito", "Error"}.Contains(avisos.Last()) Then
                        leer()
                        reloj.Stop()
                        dlg.Close()
                    End If
                End Sub
            reloj.Start()
            dlg.ShowDialog()
        End Using

        Assert.Equal({"Éxito", "Confirmar Anulación", "Éxito"}, avisos)
        ' The ids are origin-terminal-idCaja, e.g. 4-T10-20261214140100. Newest comes first, and
        ' after the void only the older sale is listed.
        Assert.Equal({"4-T10-20261214140100 4-T10-20261214140000", "4-T10-20261214140000"}, ventas)
    End Sub
End Class
