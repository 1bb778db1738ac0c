''' <summary>
''' The report screens and the Informe options: each opens its compiled report of the program's
''' Informes folder in FrmVisorStimulsoft, rendered from the screen's values over the demo sales
''' documents (dated the day the scripts load).
''' </summary>
Public Class InformesTests

    ''' <summary>The windows the program has open (System.Windows.Forms.Application.OpenForms).</summary>
    Private Shared Function Abiertas() As List(Of Object)
        Dim formularios = AppDomain.CurrentDomain.GetAssemblies().First(Function(a) a.GetName().Name = "System.Windows.Forms")
        Dim lista = formularios.GetType("System.Windows.Forms.Application").GetProperty("OpenForms").GetValue(Nothing)
        Return CType(lista, IEnumerable).Cast(Of Object).ToList()
    End Function

    ''' <summary>A control of a screen (a Friend WithEvents member) by name.</summary>
    Private Shared Function Control(ByVal pantalla As Object, ByVal nombre As String) As Object
        Return pantalla.GetType().GetProperty(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(pantalla)
    End Function

    ''' <summary>
    ''' Runs accion (a click that opens a report) and gives the viewer it opened: its title and the texts
    ''' of the report's rendered pages, one line each. The viewer and the screen are closed after.
    ''' </summary>
    Private Shared Function Visor(ByVal pantalla As Object, ByVal accion As Action) As String
        Dim antes = Abiertas()
        accion()
        Dim nuevo = Abiertas().Single(Function(f) f.GetType().Name = "FrmVisorStimulsoft" AndAlso Not antes.Contains(f))
        If EnVisor IsNot Nothing Then EnVisor(nuevo)
        Dim textos As New List(Of String) From {CStr(nuevo.Text)}
        For Each pagina In Control(nuevo, "StiViewerControl1").Report.RenderedPages
            For Each componente In pagina.Components
                If componente.GetType().Name = "StiText" Then textos.Add(CStr(componente.Text))
            Next
        Next
        nuevo.Close()
        If pantalla IsNot Nothing Then pantalla.Close()
        Return String.Join(vbLf, textos)
    End Function

    ''' <summary>Run on the viewer that Visor found, before it is closed (a test sets it).</summary>
    Private Shared EnVisor As Action(Of Object)

    ''' <summary>
    ''' Double-clicks, in the viewer visor, the rendered text of the report that shows texto, as the
    ''' viewer's DoubleClickComponent does, and gives the windows that the click opened.
    ''' </summary>
    Private Shared Function DobleClic(ByVal visor As Object, ByVal texto As String) As List(Of Object)
        Dim componente As Object = Nothing
        For Each pagina In Control(visor, "StiViewerControl1").Report.RenderedPages
            For Each c In pagina.Components
                If c.GetType().Name = "StiText" AndAlso c.Text = texto AndAlso c.TagValue IsNot Nothing Then componente = c
            Next
        Next
        Dim antes = Abiertas()
        visor.GetType().GetMethod("StiViewerControl1_DoubleClickComponent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(visor, {componente, EventArgs.Empty})
        Return Abiertas().Where(Function(f) Not antes.Contains(f)).ToList()
    End Function

    ''' <summary>
    ''' Informe, with a double click on the rendered text texto in the viewer it opens (DobleClic):
    ''' gives the viewer's text, and in folio the number (txtNuminv) shown by the one window of type
    ''' ventana that the click opened, which is closed after.
    ''' </summary>
    Private Shared Function InformeConDobleClic(ByVal bd As BaseDemo, ByVal tipo As Integer, ByVal subtipo As Integer, ByVal texto As String, ByVal ventana As String, ByRef folio As String, ParamArray valores() As String) As String
        Dim nuevas As List(Of Object) = Nothing
        EnVisor = Sub(v) nuevas = DobleClic(v, texto)
        Try
            Return Informe(bd, tipo, subtipo, valores)
        Finally
            EnVisor = Nothing
            Dim abierta = nuevas.Single(Function(f) f.GetType().Name = ventana)
            folio = Control(abierta, "txtNuminv").Text
            abierta.Close()
        End Try
    End Function

    ''' <summary>
    ''' Opens the report screen pantalla, fills its boxes (control name, text), clicks its BtnImprimir
    ''' and gives the viewer's text (Visor).
    ''' </summary>
    Private Shared Function Imprimir(ByVal bd As BaseDemo, ByVal pantalla As String, ParamArray campos() As String) As String
        Dim f = bd.Formulario(pantalla)
        f.Show()
        For i = 0 To campos.Length - 2 Step 2
            Control(f, campos(i)).Text = campos(i + 1)
        Next
        Return Visor(f, Sub() Control(f, "BtnImprimir").PerformClick())
    End Function

    ''' <summary>
    ''' Runs Informe(tipo, subtipo) of the main window as its ribbon button does; the values its
    ''' FrmParametrosInforme asks start at today, and valores changes some (label text = value)
    ''' before Aceptar is clicked, from a timer of the dialog's message loop.
    ''' </summary>
    Private Shared Function Informe(ByVal bd As BaseDemo, ByVal tipo As Integer, ByVal subtipo As Integer, ParamArray valores() As String) As String
        Dim texto As String = Nothing
        Dim fallo As Exception = Nothing
        ' The main window wants a single-threaded apartment, which the test thread is not.
        Dim hilo As New Threading.Thread(
            Sub()
                Try
                    texto = InformeEnHilo(bd, tipo, subtipo, valores)
                Catch ex As Exception
                    fallo = ex
                End Try
            End Sub)
        hilo.SetApartmentState(Threading.ApartmentState.STA)
        hilo.Start()
        hilo.Join()
        If fallo IsNot Nothing Then Throw New Exception(fallo.Message, fallo)
        Return texto
    End Function

    Private Shared Function InformeEnHilo(ByVal bd As BaseDemo, ByVal tipo As Integer, ByVal subtipo As Integer, ByVal valores() As String) As String
        Dim principal = bd.Formulario("FrmMenuPrincipal")
        Dim formularios = AppDomain.CurrentDomain.GetAssemblies().First(Function(a) a.GetName().Name = "System.Windows.Forms")
        Dim reloj = Activator.CreateInstance(formularios.GetType("System.Windows.Forms.Timer"))
        reloj.Interval = 200
        reloj.GetType().GetEvent("Tick").AddEventHandler(reloj, New EventHandler(
            Sub()
                Dim dialogo = Abiertas().FirstOrDefault(Function(f) f.GetType().Name = "FrmParametrosInforme")
                If dialogo Is Nothing Then Exit Sub
                reloj.Stop()
                Dim controles = CType(dialogo.Controls, IEnumerable).Cast(Of Object).ToList()
                For i = 0 To valores.Length - 2 Step 2
                    Dim etiqueta = controles.IndexOf(controles.First(Function(c) c.Text = valores(i)))
                    controles(etiqueta + 1).Text = valores(i + 1)
                Next
                controles.First(Function(c) c.Text = "Aceptar").PerformClick()
            End Sub))
        reloj.Start()
        Try
            Return Visor(Nothing, Sub() principal.Informe(tipo, subtipo))
        Finally
            reloj.Dispose()
            principal.Dispose()
        End Try
    End Function

    <Fact>
    Public Sub VentasAcumuladasPorVendedor_MuestraLasVentasDelAñoDeCadaVendedor()
        Using bd As New BaseDemo()
            Dim texto = Imprimir(bd, "FrmVentasAcumulasVendedor")
            Assert.Contains("MATRIZ DE VENTAS POR VENDEDOR", texto)
            Assert.Contains("1 - ANA ROJAS", texto)
            Assert.Contains("2 - PEDRO SOTO", texto)
            Assert.Contains("140.000", texto)
        End Using
    End Sub

    <Fact>
    Public Sub VentasAcumuladasPorAño_MuestraUnaFilaPorAñoConSuTotal()
        Using bd As New BaseDemo()
            Dim texto = Imprimir(bd, "FrmVentasAcumuladasAños")
            Assert.Contains("MATRIZ DE VENTAS ANUALES", texto)
            Assert.Contains(vbLf & Today.Year & vbLf, texto)
            Assert.Contains("210.000", texto)
        End Using
    End Sub

    <Fact>
    Public Sub VentasPorVendedor_TotalizaCadaVendedorPorArticulo()
        Using bd As New BaseDemo()
            Dim texto = Imprimir(bd, "FrmVentasPorVendedor")
            Assert.Contains("Vendedor: 1 - ANA ROJAS", texto)
            Assert.Contains("Vendedor: 2 - PEDRO SOTO", texto)
            Assert.Contains("TOTAL FINAL", texto)
            Assert.Contains("175.000", texto)
            ' an article's Sub-Total sums its own lines (20.000 of invoice 1001 and 25.000 of 1002), not their documents' subtotals
            Assert.Contains("0101002 - DESTORNILLADOR PALETA 6 MM" & vbLf & "0" & vbLf & "18" & vbLf & "0" & vbLf & "45.000", texto)
        End Using
    End Sub

    <Fact>
    Public Sub VentasPorArticulo_MuestraSoloLasLineasDelArticulo()
        Using bd As New BaseDemo()
            Dim texto = Imprimir(bd, "FrmVentasporArticulo", "TxtArticulo", "0101002")
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", texto)
            Assert.DoesNotContain("MARTILLO", texto)
            Assert.Contains("1002", texto)
            ' TOTAL FINAL: Sub-Total, Desc. and Neto, then Comisión, T.Comisión and Cant.
            Assert.Contains("TOTAL FINAL" & vbLf & "45.000" & vbLf & "0" & vbLf & "45.000" & vbLf & "0" & vbLf & "0" & vbLf & "18", texto)
        End Using
    End Sub

    <Fact>
    Public Sub MargenVentas_MuestraVentaCostoYMargenDeCadaPagina()
        Using bd As New BaseDemo()
            ' the screen's first grouping, by family: one row per family and the report's total
            Dim texto = Imprimir(bd, "FrmMargenVentas")
            Assert.StartsWith("Margen de Ventas" & vbLf & "Informe Margen de Ventas", texto)
            ' family 01 HERRAMIENTAS: sales 175.000, cost 99.600, 31 units, margin 75.400 (43,09 % of the sales)
            Assert.Contains("175000,00" & vbLf & "99600" & vbLf & "0,00" & vbLf & "31,0000" & vbLf & "175000,00" & vbLf & "75400" & vbLf & "01" & vbLf & "43,09%" & vbCrLf & vbLf & "HERRAMIENTAS", texto)
            Assert.Contains("Total Informe", texto)
            ' in detail, each document line under its article: invoice 1001's 8 hammers, 80.000 at a cost of 48.000 (6.000 each)
            texto = Imprimir(bd, "FrmMargenVentas", "CmbTipo", "Detalle")
            Assert.Contains("0101001" & vbLf & "MARTILLO CARPINTERO 16 OZ", texto)
            Assert.Contains("FE 1001" & vbLf & "80000,00" & vbLf & "48000" & vbLf & "40,00%" & vbLf & "0,00" & vbLf & "8,0000" & vbLf & "80000,00" & vbLf & "32000" & vbLf & "6000,0000", texto)
            ' by seller, PEDRO SOTO's invoice 501 (5 hammers, 50.000, cost 30.000) apart from ANA ROJAS's 1001 and 1002
            texto = Imprimir(bd, "FrmMargenVentas", "CmbTipo", "Vendedor")
            Assert.Contains("Vendedores: PEDRO SOTO" & vbLf & "Familia:            HERRAMIENTAS" & vbLf & "Sub Familia:    MANUALES" & vbLf & "0101001" & vbLf &
                            "7800000000016" & vbLf & "MARTILLO CARPINTERO 16 OZ" & vbLf & "5,0000" & vbLf & "0,00" & vbLf & "50000,00" & vbLf & "30000" & vbLf & "20000,00", texto)
            ' by the voucher's seller: ANA ROJAS's invoice 1002 invoiced the 10 screwdrivers of voucher 7001, which PEDRO SOTO sold (order 201)
            bd.Ejecutar("INSERT INTO cotReferencias (Num_NP, Cod_bus, Tip_ref, Num_ref, Cant_des) VALUES (201, '0101002', 33, '1002', 10)")
            texto = Imprimir(bd, "FrmMargenVentas", "CmbTipo", "Vendedor del Vale")
            Dim pedro = texto.IndexOf("Vendedores: PEDRO SOTO")
            Assert.True(pedro > texto.IndexOf("Vendedores: ANA ROJAS"))
            Assert.Contains("DESTORNILLADOR PALETA 6 MM" & vbLf & "8" & vbLf & "0,000" & vbLf & "20.000,000" & vbLf & "9.600,000", texto.Substring(0, pedro))
            Assert.Contains("DESTORNILLADOR PALETA 6 MM" & vbLf & "10" & vbLf & "0,000" & vbLf & "25.000,000" & vbLf & "12.000,000", texto.Substring(pedro))
        End Using
    End Sub

    <Fact>
    Public Sub ListaDePrecios_MuestraLosPreciosDeLaLista()
        Using bd As New BaseDemo()
            Dim f = bd.Formulario("AyuListaPreciosInf")
            f.Show()
            Control(f, "CmbLista").SelectedValue = 1
            Dim texto = Visor(f, Sub() Control(f, "BtnImprimir").PerformClick())
            Assert.Contains("Informe Lista de Precios", texto)
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", texto)
            Assert.Contains("11.900,00", texto)
            ' the quantity column is the first range's start (0), not the list's number (1)
            Assert.Contains("DESTORNILLADOR PALETA 6 MM" & vbLf & "0,00" & vbLf & "2.500,00", texto)
        End Using
    End Sub

    <Fact>
    Public Sub EstadisticaPorVendedor_CuentaYSumaCotizacionesPedidosYVentas()
        Using bd As New BaseDemo()
            Dim texto = Imprimir(bd, "FrmEstPorVendedor")
            ' PEDRO SOTO: quotes 102 and 104 (70.000), order 201 (50.000), sales 501 and 1003 (70.000)
            Assert.Contains("PEDRO SOTO" & vbLf & "50000" & vbLf & "2" & vbLf & "70000" & vbLf & "2" & vbLf & "70000" & vbLf & "1", texto)
            Assert.Contains("Totales", texto)
        End Using
    End Sub

    <Fact>
    Public Sub InformePedidosPorVendedor_AbreLaEstadisticaPorVendedor()
        Using bd As New BaseDemo()
            Dim texto = Informe(bd, 5, 0)
            Assert.StartsWith("Pedidos por Vendedor" & vbLf, texto)
            Assert.Contains("ANA ROJAS" & vbLf & "15000" & vbLf & "2" & vbLf & "130000" & vbLf & "4" & vbLf & "140000", texto)
        End Using
    End Sub

    <Fact>
    Public Sub LibroDeVentas_ListaLosDocumentosDelPeriodoConSuTitulo()
        Using bd As New BaseDemo()
            Dim texto = Informe(bd, 14, 0)
            Assert.StartsWith("Libro de Ventas" & vbLf, texto)
            Assert.Contains("FERRETERIA LOS ANDES LTDA" & vbLf & "0" & vbLf & "100000", texto)
            Assert.Contains("119000", texto)
        End Using
    End Sub

    <Fact>
    Public Sub InformeVentasDelDia_MuestraLosDocumentosDelVendedorYAbreElDocumento()
        Using bd As New BaseDemo()
            Dim folio As String = Nothing
            Dim texto = InformeConDobleClic(bd, 37, 0, "FEE-501", "FrmDocumentos", folio, "Vendedor", "2")
            Assert.StartsWith("Ventas del Día" & vbLf, texto)
            Assert.Contains("FEE-501", texto)
            Assert.Contains("PENDIENTE", texto)
            Assert.DoesNotContain("FE-1001", texto)
            ' a double click on a document's number opens that document
            Assert.Equal("501", folio)
            ' every seller: the paid amounts of page 1 and, on page 2, the payments of the day's boletas by form
            ' a payment of FE-1002 (a collection) and the day's boletas paid at the cash desk: the date of each
            bd.Ejecutar("EXEC sp_Venpagodocumentos_ins 1, 1002, 1, 10000, '', '2026-12-13 10:00:00', 96555444, '0', 1, '', 33, '2026-12-13 10:00:00', 10000, 0, '', NULL, 'n', 0, NULL")
            texto = Informe(bd, 37, 0)
            Dim filas = texto.Split(vbLf).ToList()
            Assert.Equal(New Date(2026, 12, 13, 10, 0, 0), Date.Parse(filas(filas.IndexOf("FE-1002") + 9)))
            Assert.Equal(Date.Today, Date.Parse(filas(filas.IndexOf("BEL-3001") + 9)).Date)
            Assert.Contains("TOTAL GENERAL " & vbLf & "240400,00" & vbLf & "190650", texto)
            Assert.Contains("RESUMEN FORMAS DE PAGO" & vbLf & "EFECTIVO" & vbLf & "11900" & vbLf & "TARJETA DEBITO" & vbLf & "5950", texto)
        End Using
    End Sub

    <Fact>
    Public Sub PedidosEmitidosPorUNegocioAnalisis_MuestraLasLineasYAbreElPedido()
        Using bd As New BaseDemo()
            Dim folio As String = Nothing
            Dim texto = InformeConDobleClic(bd, 20, 1, "201", "FrmNotaPedido", folio)
            Assert.StartsWith("Pedidos Emitidos por U.Negocio/Análisis" & vbLf, texto)
            Assert.Contains("MARTILLO CARPINTERO 16 OZ", texto)
            Assert.Contains("DESTORNILLADOR PALETA 6 MM", texto)
            ' a double click on an order's number opens that order
            Assert.Equal("201", folio)
        End Using
    End Sub

    <Fact>
    Public Sub VentasAnalisis_PorClienteYPorUNegocio()
        Using bd As New BaseDemo()
            ' the report's client field starts unset: the dialog offers 0, all clients
            Dim texto = Informe(bd, 21, 2)
            Assert.StartsWith("Ventas Análisis por Cliente (Resumen)" & vbLf, texto)
            Assert.Contains("FERRETERIA LOS ANDES LTDA", texto)
            Assert.Contains("DISTRIBUIDORA SUR S.A.", texto)
            ' a client's net sales: FERRETERIA LOS ANDES LTDA's invoice 1001, 100.000
            Assert.Contains("FERRETERIA LOS ANDES LTDA" & vbLf & "100000", texto)
            ' its documents counted one by one: DISTRIBUIDORA SUR S.A.'s 501 and 1002
            Assert.Contains("DISTRIBUIDORA SUR S.A." & vbLf & "75000,00" & vbLf & "2" & vbLf, texto)
            ' by business unit: each unit once, with its total, and the report's total
            texto = Informe(bd, 21, 4)
            Assert.Equal(1, texto.Split(vbLf).Count(Function(t) t = "1 - VENTAS"))
            Assert.Contains("TOTAL U.NEGOCIOS VENTAS" & vbLf & "125000,00", texto)
            Assert.Contains("TOTAL GENERAL " & vbLf & "175000,00", texto)
            ' two clients' invoices whose lines are in units 1 and 2 (listed unit by unit), of analyses 1 MESON and 2 TERRENO
            For Each factura In {"9001, 12345678", "9002, 11111111", "9003, 12345678", "9004, 11111111"}
                bd.Ejecutar("INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, rutcte, fecdoc) VALUES (10, 1, 33, " & factura & ", GETDATE())")
            Next
            For Each linea In {"9001, 1, 44000, 1, 1", "9002, 1, 10000, 1, 1", "9003, 1, 5000, 1, 2", "9004, 1, 17000, 1, 2", "9004, 2, 5000, 2, 1"}
                bd.Ejecutar("INSERT INTO venDetalle (grudoc, coddoc, codbus, nomart, cantidad, numinv, numlin, pretot, codana, codcen) VALUES (10, 1, '0101001', 'MARTILLO', 1, " & linea & ")")
            Next
            ' each client once in its analysis, with both units' documents
            texto = Informe(bd, 21, 2)
            Assert.Contains("MESON" & vbLf & "1" & vbLf, texto)
            Assert.Equal(1, texto.Split(vbLf).Count(Function(t) t = "CLIENTE UNO LTDA"))
            Assert.Contains("CLIENTE UNO LTDA" & vbLf & "49000,00" & vbLf & "2" & vbLf, texto)
            Assert.Contains("FERRETERIA DOS SPA" & vbLf & "27000,00" & vbLf & "2" & vbLf, texto)
            Assert.Contains("TOTAL TERRENO" & vbLf & "5000,00", texto)
            ' the analysis asked for: its lines only
            texto = Informe(bd, 21, 2, "Análisis", "2")
            Assert.DoesNotContain("CLIENTE UNO LTDA", texto)
            Assert.Contains("FERRETERIA DOS SPA" & vbLf & "5000,00" & vbLf & "1" & vbLf, texto)
            ' the unit asked for: its lines only, 501 and the lines of 9003 and 9004 in SERVICIOS
            texto = Informe(bd, 21, 4, "U.Negocio", "2")
            Assert.DoesNotContain("1 - VENTAS", texto)
            Assert.Contains("TOTAL GENERAL " & vbLf & "72000,00", texto)
        End Using
    End Sub

    <Fact>
    Public Sub InformeDeCaja_MuestraLasVentasPagosYSalidasDelCierre()
        Using bd As New BaseDemo()
            Dim texto = Informe(bd, 28, 0, "N° Cierre", "1")
            Assert.StartsWith("Informe de Caja" & vbLf, texto)
            Assert.Contains("BOLETA ELECTRONICA", texto)
            Assert.Contains("TOTAL VENTAS" & vbLf & "11900", texto)
            Assert.Contains("RETIRO DE EFECTIVO", texto)
            Assert.Contains("TOTAL SALIDAS" & vbLf & "2000", texto)
            Assert.Contains("TOTAL EFECTIVO SISTEMA" & vbLf & "59900,00", texto)
        End Using
    End Sub

    <Fact>
    Public Sub RankingDeClientes_OrdenaLosClientesPorVentaNeta()
        Using bd As New BaseDemo()
            Dim texto = Informe(bd, 1, 0)
            Assert.StartsWith("Ranking de Clientes" & vbLf, texto)
            Dim primero = texto.IndexOf("FERRETERIA LOS ANDES LTDA")
            Assert.InRange(primero, 0, texto.IndexOf("DISTRIBUIDORA SUR S.A.") - 1)
            ' each client's share of the total, 120.000 and 75.000 of 195.000
            Assert.Contains("61.54", texto)
            Assert.Contains("38.46", texto)
            ' FERRETERIA LOS ANDES LTDA's documents: invoices 1001 and 1003
            Assert.Contains("77111222 - 6" & vbLf & "2" & vbLf & "120.000,00", texto)
        End Using
    End Sub

    <Fact>
    Public Sub Tramos_GrabaLosTramosYCalculaLaComisionDeCadaPedido()
        Using bd As New BaseDemo()
            Dim f = bd.Formulario("FrmTramos")
            f.Show()
            Dim tramos As Data.DataTable = Control(f, "DgvTramos").DataSource
            tramos.Rows(0)("comision") = 3
            Control(f, "BtnGrabar").PerformClick()
            Dim texto = Visor(f, Sub() Control(f, "BtnImprimir").PerformClick())
            Assert.Contains("TRAMO A", texto)
            ' order 202 of ANA ROJAS: 15.000 at 3%; order 201 of PEDRO SOTO: 50.000 at 2%
            Assert.Contains("15000,00" & vbLf & "TRAMO A" & vbLf & "0,0000" & vbLf & "3,000000" & vbLf & "450,00", texto)
            Assert.Contains("50000,00" & vbLf & "TRAMO B" & vbLf & "0,0000" & vbLf & "2,000000" & vbLf & "1000,00", texto)
        End Using
    End Sub

    <Fact>
    Public Sub TramosConFiltro_MuestraSoloLosPedidosDelVendedor()
        Using bd As New BaseDemo()
            Dim texto = Imprimir(bd, "FrmTramosFiltro", "TxtVendedor", "2")
            Assert.Contains("2 - PEDRO SOTO", texto)
            Assert.Contains("TRAMO B", texto)
            Assert.DoesNotContain("ANA ROJAS", texto)
        End Using
    End Sub

    <Fact>
    Public Sub Tramos_UnDescuentoAltoAplicaElFactorDeSuTramo()
        Using bd As New BaseDemo()
            ' TRAMO B with a discount over 5% takes factor 0,5 of venTramosFact: 2% becomes 1%.
            bd.Ejecutar("UPDATE cotNotaPedido SET pordescuento = 10 WHERE coddoc = 2 AND numdoc = 201")
            Dim texto = Imprimir(bd, "FrmTramosFiltro", "TxtDocumento", "201")
            Assert.Contains("50000,00" & vbLf & "TRAMO B" & vbLf & "10,0000" & vbLf & "1,000000" & vbLf & "500,00", texto)
            Assert.DoesNotContain("TRAMO A", texto)
        End Using
    End Sub

    <Fact>
    Public Sub Comisiones_ActualizarUnaLineaDelPedido_NoTocaLasDemas()
        Using bd As New BaseDemo()
            For Each articulo In {"0101001", "0101002"}
                bd.Ejecutar("INSERT INTO venComisionesPaso (idpc, vendedor, numdoc, cod_articulo, cantventas) VALUES ('PC', 1, 201, '" & articulo & "', 1)")
            Next
            Dim comision = bd.Nuevo("ClsComisiones")
            bd.Variable("StrCon") = bd.StrCon
            comision.numdoc = 201
            Assert.True(comision.LeerComisiones())
            comision.cantventas = 3 : comision.fecmod = Now
            comision.ActualizarComision()
            Assert.Equal("3", DteTests.Valor(bd, "SELECT cantventas FROM venComisionesPaso WHERE cod_articulo = '0101001'"))
            Assert.Equal("1", DteTests.Valor(bd, "SELECT cantventas FROM venComisionesPaso WHERE cod_articulo = '0101002'"))
        End Using
    End Sub

    <Fact>
    Public Sub ValesPorVendedor_ListaLosValesDelVendedor()
        Using bd As New BaseDemo()
            Dim f = bd.Formulario("FrmPvtValesVendedor")
            f.Show()
            Control(f, "TxtVendedor").Text = "2"
            Control(f, "BtnBuscar").PerformClick()
            Dim vales As Data.DataTable = Control(f, "DgvVales").DataSource
            Dim vale = vales.Rows.Cast(Of Data.DataRow).Single()
            Assert.Equal(7001L, Convert.ToInt64(vale("vale")))
            Assert.Equal("PEDRO SOTO", vale("nomven"))
            Assert.Equal("PENDIENTE", vale("estado"))
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ListadoDeControl_MuestraElInformeCrystalEnSuVisor()
        Using bd As New BaseDemo()
            Dim f = bd.Formulario("FrmListadoControl")
            f.Show()
            Control(f, "BtnImprimir").PerformClick()
            Assert.Equal("CrpListadoControl", Control(f, "CrvListado").ReportSource.GetType().Name)
            f.Close()
        End Using
    End Sub

End Class
