''' <summary>
''' The web-shop orders as the main window imports them (FrmMenuPrincipal.EcommerceEstacionamiento Jumpseller, .ConvertidasWooCommerce WooCommerce):
''' the program started with both shops on, pointed at the shop stand-in (stubs/ShopApi) through its own
''' settings, stores the paid / completed orders as orders (coddoc 2) with their lines, once.
''' </summary>
Public Class TiendaTests

    ''' <summary>
    ''' Five orders across the two shops: WooCommerce 501 and 503 are completed and 502 is on-hold,
    ''' while Jumpseller 31 and 32 are paid. Exactly four imports are expected, with 502 skipped.
    ''' </summary>
    Private Const Pedidos As String = "{ ""woocommerce"": [" &
        "{ ""id"": 501, ""status"": ""completed"", ""date_created"": ""2026-12-01T10:15:00"", ""discount_total"": ""0"", ""total"": ""23800.00""," &
        "  ""meta_data"": [ { ""id"": 1, ""key"": ""_billing_giro"", ""value"": ""Comercio"" }, { ""id"": 2, ""key"": ""_billing_rut"", ""value"": ""12345678"" } ]," &
        "  ""shipping"": { ""address_1"": ""Av. Grecia 123"", ""city"": ""Nunoa"" }, ""line_items"": [ { ""id"": 1001, ""product_id"": 9, ""quantity"": 2, ""price"": 11900 } ] }," &
        "{ ""id"": 502, ""status"": ""on-hold"", ""date_created"": ""2026-12-02T09:00:00"", ""discount_total"": ""0"", ""total"": ""2975.00""," &
        "  ""meta_data"": [ { ""id"": 1, ""key"": ""_billing_giro"", ""value"": ""Comercio"" }, { ""id"": 2, ""key"": ""_billing_rut"", ""value"": ""12345678"" } ]," &
        "  ""shipping"": { ""address_1"": ""Los Leones 9"", ""city"": ""Providencia"" }, ""line_items"": [ { ""id"": 1002, ""product_id"": 8, ""quantity"": 1, ""price"": 2975 } ] }," &
        "{ ""id"": 503, ""status"": ""completed"", ""date_created"": ""2026-12-03T11:00:00"", ""discount_total"": ""0"", ""total"": ""2975.00""," &
        "  ""meta_data"": [ { ""id"": 1, ""key"": ""_billing_giro"", ""value"": ""Comercio"" }, { ""id"": 2, ""key"": ""_billing_rut"", ""value"": ""12345678"" } ]," &
        "  ""shipping"": { ""address_1"": ""Matta 55"", ""city"": ""Santiago"" }, ""line_items"": [ { ""id"": 1002, ""product_id"": 8, ""quantity"": 1, ""price"": 2975 } ] } ]," &
        """jumpseller"": [" &
        "{ ""id"": 31, ""status"": ""Paid"", ""completed_at"": ""2026-12-03 12:00:00 -0300"", ""discount"": ""0"", ""total"": 11900.0," &
        "  ""shipping_address"": { ""address"": ""Matta 55"", ""municipality"": ""Santiago"", ""city"": ""Santiago"" }, ""products"": [ { ""id"": 1001, ""qty"": 1, ""price"": 11900.0 } ] }," &
        "{ ""id"": 32, ""status"": ""Paid"", ""completed_at"": ""2026-12-04 12:00:00 -0300"", ""discount"": ""0"", ""total"": 5950.0," &
        "  ""shipping_address"": { ""address"": ""Prat 1"", ""municipality"": ""Santiago"", ""city"": ""Santiago"" }, ""products"": [ { ""id"": 1002, ""qty"": 2, ""price"": 2975.0 } ] } ] }"

    <Fact>
    Public Sub PedidosDeLasTiendas_SeImportanUnaVez()
        ' The orders go to a temporary file whose path is handed to the shop process as its last
        ' argument.
        Dim archivo = Path.GetTempFileName()
        File.WriteAllText(archivo, Pedidos)
        ' Binding port 0 lets the system pick a free loopback port. The listener is stopped at
        ' once so the shop process can bind that number.
        Dim sonda As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        sonda.Start()
        Dim puerto = CType(sonda.LocalEndpoint, Net.IPEndPoint).Port
        sonda.Stop()
        Dim raiz = BaseDemo.Raiz()
        ' Both paths are quoted so spaces survive. Output is redirected so the test can read the
        ' ready message.
        Dim tienda = Process.Start(New ProcessStartInfo("dotnet", """" & Path.Combine(raiz, "stubs", "ShopApi", "bin", "Debug", "ShopApi.dll") & """ " & puerto & " """ & archivo & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' Blocks until the shop prints a line containing listening, so the program's first
            ' poll does not reach a closed port.
            While Not tienda.StandardOutput.ReadLine().Contains("listening")
            End While
            Dim url = "http://127.0.0.1:" & puerto
            ' Both polls page through the orders with the program's one page counter (MdlVariables.page), so the
            ' WooCommerce orders are taken first and the shop is turned off when the Jumpseller poll is turned on.
            Dim ajustes = "UPDATE VenParametros SET ecomhabilitar = 0, ecomlogin = 'tienda', ecomclave = 'token', ecomdelay = 1000, " &
                          "woocomhabilitar = 1, woocom_consumerKey = 'ck', woocom_consumerSecret = 'cs', woocom_dominio = '" & url & "', woocom_delay = 1000"
            ' The Jumpseller base URL is passed as an environment variable with a trailing slash,
            ' while the WooCommerce domain sits in VenParametros without one.
            Using demo As New ProgramaDemo(ajustes, New Collections.Generic.Dictionary(Of String, String) From {{"JUMPSELLER_API_URL", url & "/"}})
                Assert.True(demo.EsperarVentana("COMERCIAL DEMO SPA"), "la ventana principal no se abrió")
                ' Each row reads as idjumpseller|idWoocommerce. Sorting puts the WooCommerce
                ' imports, whose idjumpseller is 0, ahead of the Jumpseller ones.
                Dim importados = Function() demo.Consultar("SELECT idjumpseller, idWoocommerce FROM Prixus_76123456.dbo.cotNotaPedido " &
                                                           "WHERE coddoc = 2 AND (idjumpseller > 0 OR idWoocommerce > 0) ORDER BY idjumpseller, idWoocommerce")
                ' Re-queries every 2 seconds for up to 90 seconds and returns quietly on timeout,
                ' leaving any failure to the equality check below.
                Dim esperar = Sub(cuantos As Integer)
                                  Dim limite = Date.Now.AddSeconds(90)
                                  While importados().Count < cuantos AndAlso Date.Now < limite
                                      Threading.Thread.Sleep(2000)
                                  End While
                              End Sub
                ' Two means orders 501 and 503; the on-hold order 502 never counts.
                esperar(2)
                demo.Ejecutar("UPDATE Prixus_76123456.dbo.VenParametros SET ecomhabilitar = 1, woocomhabilitar = 0")
                ' Four adds Jumpseller 31 and 32 to the two WooCommerce rows already stored.
                esperar(4)
                Threading.Thread.Sleep(5000)   ' more passes over the same orders
                ' Any order imported twice would add a row and break this exact list.
                Assert.Equal({"0|501", "0|503", "31|0", "32|0"}, importados().ToArray())
                ' COUNT yields one row, so Single holds. The value 1 means order 32's single
                ' two-unit line was stored as one detail row.
                Assert.Equal("1", demo.Consultar("SELECT COUNT(*) FROM Prixus_76123456.dbo.cotNotaPedidoDetalle d INNER JOIN Prixus_76123456.dbo.cotNotaPedido n " &
                                                 "ON n.coddoc = d.coddoc AND n.numdoc = d.numdoc WHERE n.idjumpseller = 32 AND d.cod_articulo = '0101002'").Single())
            End Using
        Finally
            ' Runs even when an assertion fails. The wait for exit comes before the orders file is
            ' deleted.
            tienda.Kill()
            tienda.WaitForExit()
            File.Delete(archivo)
        End Try
    End Sub

End Class
