''' <summary>
''' The sales grids' queries as the main window builds them (FrmMenuPrincipal.Filtrar_Cot and
''' Filtrar_Contratos): the program's own ClsPedido and ClsContrato on the seeded demo database
''' (BaseDemo), the tab's Tag sent as the status.
''' </summary>
Public Class GrillasVentasTests

    ''' <summary>
    ''' Joins the numdoc of every row of the first table in the order the query returned them, so
    ''' each assertion checks both which documents came back and how they are sorted. An empty
    ''' result gives "". For example, rows 104 then 103 give "104,103".
    ''' </summary>
    Private Shared Function Numeros(ByVal ds As Data.DataSet) As String
        Return String.Join(",", ds.Tables(0).Rows.Cast(Of Data.DataRow).Select(Function(r) r("numdoc").ToString()))
    End Function

    <Fact>
    Public Sub Cotizaciones_EmitidasAceptadasYVencidas()
        Using bd As New BaseDemo()
            Dim cot = bd.Nuevo("ClsPedido")
            ' Builds the quote filter with CodDoc 1. Only estado and estadoFiltro change between
            ' calls; every other key keeps the same value, so any difference in the results comes
            ' from those two.
            Dim filtro = Function(estado As Integer, estadoFiltro As Integer)
                             Dim p As New Collections.Generic.Dictionary(Of String, String)
                             ' The dictionary holds strings, so both dates go in as text. Day 0 of
                             ' the next month is the last day of this one: in March, DateSerial(y,
                             ' 4, 0) is March 31. In December, month 13 rolls over, so the result
                             ' is December 31.
                             p("FecIni") = DateSerial(Year(Date.Now), Month(Date.Now), 1)
                             p("FecFin") = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
                             p("Rut") = 0 : p("CodDoc") = 1 : p("login") = "*" : p("analisis") = 0 : p("unineg") = 0
                             p("codloc") = 0 : p("tipoVenta") = -1 : p("Estado") = estado
                             ' The validity date is filled, with the current moment, only when
                             ' estado is 3. For every other estado it is empty.
                             p("Fecha_Validez") = If(estado = 3, Date.Now.ToString(), "")
                             p("Vendedor") = "0" : p("numPedido") = "0" : p("numCotizacion") = "0" : p("EstadoFiltro") = estadoFiltro
                             Return p
                         End Function
            ' Estado 1 alone returns all four seeded quotes, highest number first. Adding
            ' EstadoFiltro 3 narrows that to 103. Estado 2 gives only 102, and estado 3 with
            ' today's validity date gives only 104.
            Assert.Equal("104,103,102,101", Numeros(cot.Lista_Cotizaciones(filtro(1, 0), "")))
            Assert.Equal("103", Numeros(cot.Lista_Cotizaciones(filtro(1, 3), "")))
            Assert.Equal("102", Numeros(cot.Lista_Cotizaciones(filtro(2, 0), "")))
            Assert.Equal("104", Numeros(cot.Lista_Cotizaciones(filtro(3, 0), "")))
        End Using
    End Sub

    <Fact>
    Public Sub Pedidos_PendientesYEntregadosDeHoy()
        Using bd As New BaseDemo()
            Dim ped = bd.Nuevo("ClsPedido")
            ' Estado 0 returns both of today's orders, 202 before 201. Estado 3 keeps 201 and
            ' estado 2 keeps 202. Seller "1" with estado 0 keeps only 202.
            Assert.Equal("202,201", Numeros(ped.Lista_Pedidos(FiltroPedidos(0, "0"), "")))
            Assert.Equal("201", Numeros(ped.Lista_Pedidos(FiltroPedidos(3, "0"), "")))
            Assert.Equal("202", Numeros(ped.Lista_Pedidos(FiltroPedidos(2, "0"), "")))
            Assert.Equal("202", Numeros(ped.Lista_Pedidos(FiltroPedidos(0, "1"), "")))
        End Using
    End Sub

    ''' <summary>Today's orders of the tab estado and the seller as Filtrar_Cot asks for them.</summary>
    Private Shared Function FiltroPedidos(ByVal estado As Integer, ByVal vendedor As String) As Collections.Generic.Dictionary(Of String, String)
        ' Builds the order filter (CodDoc 2). The test for point-of-sale quotes reuses it and
        ' switches CodDoc to 1.
        Dim p As New Collections.Generic.Dictionary(Of String, String)
        ' Both bounds are the current moment, so the range is today as the query reads it.
        p("FecIni") = Date.Now : p("FecFin") = Date.Now
        p("Rut") = 0 : p("CodDoc") = 2 : p("login") = "*" : p("analisis") = 0 : p("unineg") = 0
        p("codloc") = 0 : p("tipoVenta") = -1 : p("Estado") = estado : p("Fecha_Validez") = ""
        p("Vendedor") = vendedor : p("numOrdenCompra") = "" : p("numPedido") = "0"
        Return p
    End Function

    <Fact>
    Public Sub PedidosEmitidos_DobleClicAbreElPedido()
        Using bd As New BaseDemo()
            GrillasDocumentosTests.EnHiloSta(Sub()
                Dim menu = bd.Formulario("FrmMenuPrincipal")
                ' Covers instance members of any visibility, so the form's non-public grid
                ' properties and event handlers can be reached by reflection.
                Dim campos = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
                ' The grid as Filtrar_Cot fills it; a double click on order 201's row opens that order.
                Dim grilla = menu.GetType().GetProperty("DgvListaPedidos", campos).GetValue(menu)
                ' Rows come back as 202 then 201, so row index 1 is order 201.
                grilla.DataSource = bd.Nuevo("ClsPedido").Lista_Pedidos(FiltroPedidos(0, "0"), "").Tables(0)
                ' Calls the handler directly with the grid as sender, for column 0 of row 1, as a
                ' double click on that row would.
                menu.GetType().GetMethod("DgvListaPedidos_CellDoubleClick", campos).Invoke(menu, {grilla, New Windows.Forms.DataGridViewCellEventArgs(0, 1)})
                ' Single fails if no FrmNotaPedido is open or if more than one is. The form is
                ' closed afterwards so it stays out of later OpenForms lookups.
                Dim pedido = Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Single(Function(f) f.Name = "FrmNotaPedido")
                Assert.Equal("201", pedido.Controls.Find("txtNuminv", True)(0).Text)
                pedido.Close()
            End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Pedidos_FiltrarDosVeces_UnaColumnaDeImpresion()
        Using bd As New BaseDemo()
            GrillasDocumentosTests.EnHiloSta(Sub()
                Dim menu = bd.Formulario("FrmMenuPrincipal")
                Dim campos = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
                ' Each "field:class" pair sets the menu's field to a new instance of that class,
                ' bound to the demo database, so the handlers called next find these fields set.
                For Each campo In {"unusuario:Usuarios", "myBD:BD", "unEncabezadoCot:ClsPedido", "ParametrosVen:ParametrosVen"}
                    menu.GetType().GetField(campo.Split(":"c)(0), campos).SetValue(menu, bd.Nuevo(campo.Split(":"c)(1)))
                Next
                ' The user opens the issued orders and filters them again; the rebound grid keeps one print button column.
                Dim llamar = Sub(metodo As String, args() As Object) menu.GetType().GetMethod(metodo, campos).Invoke(menu, args)
                ' The destinations combo is filled first. Then the issued orders are shown and
                ' filtered again, so the grid is bound twice. The assertion counts the BotonWeb
                ' columns after that second binding.
                llamar("llenaComboDestinosNP", Nothing) : llamar("BtnPedidosEmitidos_ClickEvento", Nothing)
                llamar("BtnFiltrarPed_Click_1", {Nothing, EventArgs.Empty})
                Dim grilla As Windows.Forms.DataGridView = menu.GetType().GetProperty("DgvListaPedidos", campos).GetValue(menu)
                Assert.Equal(1, grilla.Columns.Cast(Of Windows.Forms.DataGridViewColumn)().Count(Function(c) c.Name = "BotonWeb"))
            End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub CotizacionesPuntoVenta_DobleClicAbreLaCotizacion()
        Using bd As New BaseDemo()
            GrillasDocumentosTests.EnHiloSta(Sub()
                Dim menu = bd.Formulario("FrmMenuPrincipal")
                Dim campos = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
                ' The grid as Filtrar_CotiPVT fills it (today's quotes); a double click on quote 103's row opens that quote.
                Dim filtro = FiltroPedidos(0, "0")
                ' The filter is still today's, but for quotes. With the seeded data, row index 1
                ' is quote 103.
                filtro("CodDoc") = 1
                Dim grilla = menu.GetType().GetProperty("DgvListaCotiPVT", campos).GetValue(menu)
                grilla.DataSource = bd.Nuevo("ClsPedido").Lista_Cotizaciones_PVT(filtro, "").Tables(0)
                menu.GetType().GetMethod("DgvListaCotiPVT_CellDoubleClick", campos).Invoke(menu, {grilla, New Windows.Forms.DataGridViewCellEventArgs(0, 1)})
                Dim cotizacion = Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Single(Function(f) f.Name = "FrmCotizacion")
                Assert.Equal("103", cotizacion.Controls.Find("txtNuminv", True)(0).Text)
                cotizacion.Close()
            End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub Contratos_VigentesVencidosDetalleYFacturados()
        Using bd As New BaseDemo()
            Dim contratos = bd.Nuevo("ClsContrato")
            ' Builds the contract filter. Only tipo and the two end-date bounds change between
            ' calls.
            Dim filtro = Function(tipo As Integer, menorIgualA As Date, mayorA As Date)
                             Dim p As New Collections.Generic.Dictionary(Of String, String)
                             p("CodDoc") = 0 : p("Estado") = 0 : p("Fecha_Validez") = 0 : p("analisis") = 0 : p("unineg") = "0"
                             p("codloc") = 0 : p("FecIni") = DateSerial(1900, 1, 1) : p("FecFin") = DateSerial(9999, 12, 31)
                             p("Filtro") = 1 : p("puntoventa") = 1 : p("login") = "*" : p("Rut") = "0" : p("tipo") = tipo
                             p("inhabilitado") = "-1" : p("tipoContrato") = "0"
                             ' The bounds go in as text, formatted by Date.ToString under the
                             ' current culture.
                             p("fechaTerminoMenorIgualA") = menorIgualA.ToString : p("fechaTerminoMayorA") = mayorA.ToString
                             Return p
                         End Function
            ' nada goes in whichever bound a call leaves open.
            Dim nada = DateSerial(1900, 1, 1)
            Dim hoy = Date.Today
            ' With mayorA = today, contracts ending after today are listed, which at first is both
            ' of them. With menorIgualA = today, none are listed, since none has ended yet.
            Assert.Equal("1,2", Numeros(contratos.Lista_Contratos(filtro(1, nada, hoy), "")))
            Assert.Equal("", Numeros(contratos.Lista_Contratos(filtro(1, hoy, nada), "")))
            ' Sets contract 2's end to one day before the server's clock. After that, 2 leaves the
            ' first list (only 1 remains) and shows up in the second.
            bd.Ejecutar("UPDATE cotContrato SET fecha_termino = DATEADD(day, -1, GETDATE()) WHERE numdoc = 2")
            Assert.Equal("1", Numeros(contratos.Lista_Contratos(filtro(1, nada, hoy), "")))
            Assert.Equal("2", Numeros(contratos.Lista_Contratos(filtro(1, hoy, nada), "")))
            ' Tipo 3 returns contract 1 twice, so this view can give more than one row per
            ' contract. Tipo 4 returns only contract 2.
            Assert.Equal("1,1,2", Numeros(contratos.Lista_Contratos(filtro(3, nada, nada), "")))
            Assert.Equal("2", Numeros(contratos.Lista_Contratos(filtro(4, nada, nada), "")))
        End Using
    End Sub

    <Fact>
    Public Sub ContratosFacturados_DobleClicEnElEncabezadoDelFolio_NoAbreNada()
        Using bd As New BaseDemo()
            GrillasDocumentosTests.EnHiloSta(Sub()
                Dim menu = bd.Formulario("FrmMenuPrincipal")
                Dim campos = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
                ' The invoiced contracts (tipo 4), the current cell on contract 2's invoice folio; a
                ' double click on the folio column's header (row -1) is on no row.
                Dim filtro As New Collections.Generic.Dictionary(Of String, String)
                ' The filter holds only tipo and a date range that spans every date.
                filtro("tipo") = 4 : filtro("FecIni") = DateSerial(1900, 1, 1) : filtro("FecFin") = DateSerial(9999, 12, 31)
                Dim grilla = menu.GetType().GetProperty("DgvListaContratos", campos).GetValue(menu)
                grilla.DataSource = bd.Nuevo("ClsContrato").Lista_Contratos(filtro, "").Tables(0)
                ' Makes the current cell a real folio on row 0, so a handler that read the current
                ' cell instead of the event's row would have something to open.
                grilla.CurrentCell = grilla.Rows(0).Cells("numinv")
                ' Row -1 is the header of the numinv column. The assertion requires that neither
                ' the contract form nor the document form opens.
                menu.GetType().GetMethod("DgvListaContratos_CellDoubleClick", campos).Invoke(menu, {grilla, New Windows.Forms.DataGridViewCellEventArgs(grilla.Columns("numinv").Index, -1)})
                Assert.Empty(Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Where(Function(f) f.Name = "FrmIngresoContrato" OrElse f.Name = "FrmDocumentos"))
            End Sub)
        End Using
    End Sub

End Class
