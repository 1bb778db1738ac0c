Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The parking screens on the demo database (BaseDemo): the entry by plate with its black and white lists and
''' ticket, the exit priced from the parking price list and charged through the point-of-sale receipt.
''' </summary>
Public Class EstacionamientoTests

    ''' <summary>
    ''' Runs the form's method named, answering every message box it opens with its first button; returns the
    ''' texts of the boxes, one a line.
    ''' </summary>
    Private Shared Function Ejecutar(ByVal form As Form, ByVal metodo As String, ByVal ParamArray args() As Object) As String
        ' With no arguments the method is called as an event handler, with Nothing as sender and
        ' EventArgs.Empty. Otherwise the arguments go through as given. The lookup takes public
        ' and non-public instance methods alike, so private click handlers can be reached.
        Return Contestando(Sub() form.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(form, If(args.Length = 0, {Nothing, EventArgs.Empty}, args)))
    End Function

    ''' <summary>Runs accion, answering every message box it opens with its first button (Sí / Aceptar); returns
    ''' the texts of the boxes, one a line.</summary>
    Friend Shared Function Contestando(ByVal accion As Action) As String
        ' Collects the text of each box answered, in the order the timer finds them.
        Dim textos As New Text.StringBuilder()
        ' This is the Windows Forms timer, whose ticks arrive through the thread's message loop. A
        ' message box shown inside accion runs that loop while it waits, so the ticks fire and
        ' close the box. A 50 ms interval keeps each box open only briefly.
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   ' ToList takes a snapshot first, because clicking a button
                                   ' closes its box and changes Application.OpenForms during the
                                   ' loop.
                                   For Each caja In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                       ' The box's text is read from its non-public msgbox_text
                                       ' field by reflection, so this works only with message
                                       ' boxes whose form type has that field.
                                       textos.AppendLine(CStr(caja.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(caja)))
                                       ' The leftmost button counts as the first one, so a Yes/No
                                       ' box is answered Yes.
                                       caja.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).First().PerformClick()
                                   Next
                               End Sub
        ' Started before accion, so a box opened at once is still caught.
        reloj.Start()
        Try
            accion()
        Finally
            ' Stopped in Finally, even when accion throws, so the timer does not go on answering
            ' boxes opened later by other tests on this thread.
            reloj.Stop()
        End Try
        ' Gives an empty string when no box opened; the tests use Assert.Equal("", ...) to assert
        ' that a step raised no message.
        Return textos.ToString()
    End Function

    ''' <summary>
    ''' Opens a connection of its own for each query, on the demo database's connection string, and
    ''' returns the first column of the first row. ExecuteScalar gives Nothing when no row matches.
    ''' </summary>
    Private Shared Function Valor(ByVal bd As BaseDemo, ByVal sql As String) As Object
        Using cn As New SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            Return New SqlClient.SqlCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Entry: an empty plate, a black-listed plate and a second entry are refused; a white-listed
    ''' plate is stored in upper case and printed on its ticket.
    ''' </summary>
    <Fact>
    Public Sub Entrada_ListaNegraRechazadaListaBlancaYTicket()
        Using bd As New BaseDemo()
            Dim form = CType(bd.Formulario("FrmEstacionamientoEntrada"), Form)
            ' A printer name unique to this run, so the spool file read below holds only this
            ' test's ticket.
            Dim impresora = "estacionamiento-" & Guid.NewGuid().ToString("N")
            bd.Variable("imp_Estacionamiento") = impresora
            form.Show()
            Dim patente = form.Controls("txtPatente")
            ' With the plate box empty, the entry is refused before any lookup.
            Assert.Contains("Ingrese la patente", Ejecutar(form, "BtnIngresar_Click"))
            patente.Text = "bbbb99"
            ' The test relies on the demo data having BBBB99 on the black list; the plate is typed
            ' in lower case.
            Assert.Contains("lista negra", Ejecutar(form, "BtnIngresar_Click"))
            ' The refused plate leaves no parking row.
            Assert.Equal(0L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM venEstacionamiento WHERE patente = 'BBBB99'")))

            bd.Ejecutar("INSERT INTO venEstacionamientoListaBlanca (patente, descripcion) VALUES ('CCCC11', 'SOCIO')")
            patente.Text = "cccc11"
            ' A white-listed plate enters with no message box at all.
            Assert.Equal("", Ejecutar(form, "BtnIngresar_Click"))
            ' The open stay of type 1, without an exit, is the one this entry just wrote.
            Dim cod = Convert.ToInt64(Valor(bd, "SELECT codEstacionamiento FROM venEstacionamiento WHERE patente = 'CCCC11' AND salida IS NULL AND tipo = 1"))
            ' The bar code is the stay's code padded with zeros to 12 digits; for example, code 3
            ' becomes "000000000003".
            Assert.Equal(cod.ToString("000000000000"), Valor(bd, "SELECT codbar FROM venEstacionamiento WHERE patente = 'CCCC11'"))
            ' The spool file is named after the printer, with ".prn", inside PRINTER_SPOOL_DIR, or
            ' /tmp when that variable is unset.
            Dim spool = Path.Combine(If(Environment.GetEnvironmentVariable("PRINTER_SPOOL_DIR"), "/tmp"), impresora & ".prn")
            Dim ticket = File.ReadAllText(spool)
            ' The file is deleted and the printer variable is cleared before the assertions, so a
            ' failing assertion leaves neither behind.
            File.Delete(spool)
            bd.Variable("imp_Estacionamiento") = ""
            Assert.Contains("Patente: CCCC11", ticket)
            Assert.Contains(cod.ToString("000000000000"), ticket)

            patente.Text = "CCCC11"
            ' Typed again in upper case, the same plate still has an open stay and is refused.
            Assert.Contains("ya ingreso", Ejecutar(form, "BtnIngresar_Click"))
            form.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Exit: a plate with no price-list row is priced from the general list; a plate with its own
    ''' list is priced from that list and capped. Each stay is charged on a receipt.
    ''' </summary>
    <Fact>
    Public Sub Salida_PrecioDeLaListaDelaPatenteConTopeYCobroEnBoleta()
        Using bd As New BaseDemo()
            ' Sets up the point-of-sale printer and returns the spool path that is checked against
            ' the receipt at the end.
            Dim spool = PuntoVentaTests.Impresora(bd)
            ' Price list 2 prices the parking article EST at 20 gross; plate DDDD22 is tied to
            ' that list with a payment cap of 1000.
            bd.Ejecutar("INSERT INTO venListaEncabezadoRango (codlis, nomlis) VALUES (2, 'CONVENIO')")
            bd.Ejecutar("INSERT INTO venListaDetalleRango (codlis, codbus, valor1, valorBruto1) VALUES (2, 'EST', 17, 20)")
            bd.Ejecutar("INSERT INTO venEstacionamientoListaPrecios (patente, descripcion, listaPrecios, topePago) VALUES ('DDDD22', 'CONVENIO', 2, 1000)")
            ' Both stays entered 60 minutes ago. EEEE33 has no row in the plate price list, so it
            ' falls back to the general list.
            bd.Ejecutar("INSERT INTO venEstacionamiento (codbar, patente, entrada, usuarioEnt) VALUES ('X1', 'EEEE33', DATEADD(minute, -60, GETDATE()), 'DEMO')")
            bd.Ejecutar("INSERT INTO venEstacionamiento (codbar, patente, entrada, usuarioEnt) VALUES ('X2', 'DDDD22', DATEADD(minute, -60, GETDATE()), 'DEMO')")
            Dim form = CType(bd.Formulario("FrmEstacionamientoSalida"), Form)
            PuntoVentaTests.EmpresaDte(form)
            form.Show()
            ' An empty plate is refused, and charging before any lookup is refused too.
            Assert.Contains("Ingrese la patente", Ejecutar(form, "ConsultarPatenteExterna", ""))
            Assert.Contains("Consulte primero", Ejecutar(form, "BtnCobrar_Click"))

            ' The demo's parking article at 30 a minute in the general list: 60 minutes, charged on a receipt 39 paid in cash.
            Ejecutar(form, "ConsultarPatenteExterna", "eeee33")
            ' 60 minutes × 30 = 1800, shown with a dot as the thousands separator.
            Assert.Contains("$1.800", form.Controls("LblTotal").Text)
            Dim antes = Application.OpenForms.Cast(Of Form)().ToList()
            Ejecutar(form, "BtnCobrar_Click")
            Assert.Equal(1800D, Convert.ToDecimal(Valor(bd, "SELECT monto FROM venEstacionamiento WHERE codbar = 'X1'")))
            ' The stay is closed with its exit set and 60 minutes of stay recorded.
            Assert.Equal(60L, Convert.ToInt64(Valor(bd, "SELECT estadia FROM venEstacionamiento WHERE codbar = 'X1' AND salida IS NOT NULL")))
            ' Declared as Object so that Pagar, which is not a member of Form, can be called
            ' late-bound. Single fails unless exactly one new receipt form opened.
            Dim boleta As Object = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = "FrmIngresoBoleta" AndAlso Not antes.Contains(f))
            ' Payment may open message boxes, so it runs under Contestando.
            Contestando(Sub() boleta.Pagar())
            boleta.Close()
            ' Header and detail are joined on grudoc, coddoc and numinv. The receipt of type 39
            ' with the number the test expects carries total 1800 and one line for the parking
            ' article with quantity 60, the minutes.
            Assert.Equal("1800|ESTACIONAMIENTO MINUTO|60", Valor(bd, "SELECT CAST(CAST(e.total AS int) AS varchar) + '|' + d.nomart + '|' + CAST(CAST(d.cantidad AS int) AS varchar) " &
                                                        "FROM venEncabezado AS e INNER JOIN venDetalle AS d ON d.grudoc = e.grudoc AND d.coddoc = e.coddoc AND d.numinv = e.numinv WHERE e.codsii = 39 AND e.numinv = 3003"))
            ' The stay keeps the number of the receipt that charged it.
            Assert.Equal(3003L, Convert.ToInt64(Valor(bd, "SELECT numBoleta FROM venEstacionamiento WHERE codbar = 'X1'")))
            ' The tax split of 1800 at 19%: 1800 / 1.19 = 1512.6, rounded to a net of 1513, and
            ' 1800 − 1513 = 287 of tax.
            Assert.Contains("<MntNeto>1513</MntNeto><MntExe>0</MntExe><TasaIVA>19</TasaIVA><IVA>287</IVA><MntTotal>1800</MntTotal>", CStr(Valor(bd, "SELECT xml FROM VenDte WHERE codsii = 39 AND numinv = 3003")))
            ' The receipt was printed to the point-of-sale spool.
            Assert.Contains("N° 3003", IO.File.ReadAllText(spool))

            ' The plate's own list: 60 minutes at 20, held to its cap of 1000; found by its ticket's bar code.
            Ejecutar(form, "ConsultarPatenteExterna", "X2")
            ' Without the cap this would be 1200 (60 × 20).
            Assert.Contains("$1.000", form.Controls("LblTotal").Text)
            Ejecutar(form, "BtnCobrar_Click")
            Assert.Equal(1000D, Convert.ToDecimal(Valor(bd, "SELECT monto FROM venEstacionamiento WHERE codbar = 'X2'")))
            ' Once charged, the plate has no open stay left, so looking it up is refused.
            Assert.Contains("No existe un ingreso pendiente", Ejecutar(form, "ConsultarPatenteExterna", "DDDD22"))
            form.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The list-maintenance form: CmbLista index 0 edits the white list, 1 the black list and 2 the
    ''' plate price list, as the tables checked below show.
    ''' </summary>
    <Fact>
    Public Sub Vistas_ListasBlancaNegraYPreciosAltaEdicionBaja()
        Using bd As New BaseDemo()
            Dim form = CType(bd.Formulario("FrmEstacionamientoGrillas"), Form)
            form.Show()
            Dim lista = CType(form.Controls("CmbLista"), ComboBox)
            ' Sets the text of a top-level control of the form by its name.
            Dim campo = Sub(nombre As String, texto As String) form.Controls(nombre).Text = texto
            Assert.Contains("Ingrese la patente", Ejecutar(form, "BtnGuardar_Click"))
            campo("TxtPatente", "ffff44") : campo("TxtDescripcion", "SOCIO")
            Ejecutar(form, "BtnGuardar_Click")
            campo("TxtDescripcion", "SOCIO ANUAL")
            Ejecutar(form, "BtnGuardar_Click")
            Assert.Equal("SOCIO ANUAL", Valor(bd, "SELECT descripcion FROM venEstacionamientoListaBlanca WHERE patente = 'FFFF44'"))
            lista.SelectedIndex = 1
            Ejecutar(form, "BtnGuardar_Click")
            ' With the same fields, saving under the black list adds FFFF44; 2 counts it together
            ' with the row the demo already holds.
            Assert.Equal(2L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM venEstacionamientoListaNegra")))
            ' Deleting takes one row away from the black list.
            Ejecutar(form, "BtnEliminar_Click")
            Assert.Equal(1L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM venEstacionamientoListaNegra")))
            lista.SelectedIndex = 2
            campo("TxtLista", "")
            ' The price list refuses to save without a list number.
            Assert.Contains("lista de precios", Ejecutar(form, "BtnGuardar_Click"))
            campo("TxtLista", "1") : campo("TxtTope", "3000")
            Ejecutar(form, "BtnGuardar_Click")
            campo("TxtTope", "2500")
            ' Again an update of the same plate: the cap becomes 2500 and the plate's row is not
            ' duplicated.
            Ejecutar(form, "BtnGuardar_Click")
            Assert.Equal(2500L, Convert.ToInt64(Valor(bd, "SELECT topePago FROM venEstacionamientoListaPrecios WHERE patente = 'FFFF44'")))
            ' The grid shows the plate price list, which holds only FFFF44.
            Assert.Equal(1, CType(form.Controls("DgvLista"), DataGridView).Rows.Count)
            form.Close()
        End Using
    End Sub

    ''' <summary>Answers the first visible form of the type named, once, from the thread's message loop.</summary>
    Friend Shared Sub Responder(ByVal nombre As String, ByVal accion As Action(Of Form))
        ' Polls every 100 ms through the thread's message loop. It must be started before the call
        ' that opens the form modally, because ShowDialog blocks until the form is answered.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Only a visible form counts, so a form created but not yet shown
                               ' is skipped.
                               Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = nombre AndAlso x.Visible)
                               If f Is Nothing Then Exit Sub
                               ' Stopped before accion runs, so the form is answered only once,
                               ' even when accion opens further forms or throws.
                               t.Stop()
                               accion(f)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Each item is "PLATE:MINUTES". The plate is used as both bar code and plate, and the entry
    ''' time is set that many minutes back; "HHHH66:60" writes codbar HHHH66 with an entry 60
    ''' minutes ago. With no items, nothing is inserted.
    ''' </summary>
    Private Shared Sub Tarifa(ByVal bd As BaseDemo, ByVal ParamArray estadias() As String)
        For Each estadia In estadias
            bd.Ejecutar("INSERT INTO venEstacionamiento (codbar, patente, entrada, usuarioEnt) VALUES ('" & estadia.Split(":"c)(0) & "', '" &
                        estadia.Split(":"c)(0) & "', DATEADD(minute, -" & estadia.Split(":"c)(1) & ", GETDATE()), 'DEMO')")
        Next
    End Sub

    ''' <summary>
    ''' A purchase receipt scanned at exit takes its discount off one stay only; a second scan of
    ''' the same code is refused.
    ''' </summary>
    <Fact>
    Public Sub Salida_DescuentoPorBoletaDeCompraUnaSolaVez()
        Using bd As New BaseDemo()
            Tarifa(bd, "HHHH66:60", "JJJJ77:60")
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim form = CType(bd.Formulario("FrmEstacionamientoSalida"), Form)
                    ' My.MyProject.Forms, the application's default form instances, is reached by
                    ' reflection and used late-bound. The main menu's default instance gets a
                    ' Registro from bd.Nuevo before the exit form is shown.
                    Dim formularios = form.GetType().Assembly.GetType("Sistema_de_Ventas.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
                    formularios.FrmMenuPrincipal.unRegistro = bd.Nuevo("Registro")
                    form.Show()
                    ' A purchase of $15.000 today (prefix 990, amount at 10, month, day, hour, minute) takes 30 free minutes.
                    Dim codigo = "9900000000" & "0015000" & "000" & Date.Today.ToString("MMdd") & "1030"
                    ' Scans as a reader would: puts the code in Label1 and sends Enter (character
                    ' 13) to its KeyPress handler. It then clicks btnAceptar through its protected
                    ' OnClick, since Find returns a plain Control. The form is closed if still
                    ' visible, so the modal wait ends.
                    Dim escanear = Sub(f As Form)
                                       Dim caja = f.Controls.Find("Label1", True).First()
                                       caja.Text = codigo
                                       f.GetType().GetMethod("Label1_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {caja, New KeyPressEventArgs(ChrW(13))})
                                       Dim aceptar = f.Controls.Find("btnAceptar", True).First()
                                       aceptar.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(aceptar, {EventArgs.Empty})
                                       If f.Visible Then f.Close()
                                   End Sub
                    Ejecutar(form, "ConsultarPatenteExterna", "HHHH66")
                    ' Armed before the discount button, which opens the message form modally.
                    Responder("FrmEstacionamientoMensaje", escanear)
                    Ejecutar(form, "BtnDescuento_Click")
                    ' 30 free minutes at 30 a minute make a discount of 900.
                    Assert.Contains("$900", form.Controls("LblDescuento").Text)
                    Ejecutar(form, "BtnCobrar_Click")
                    ' 60 × 30 = 1800, less 900, leaves 900 charged.
                    Assert.Equal(900D, Convert.ToDecimal(Valor(bd, "SELECT monto FROM venEstacionamiento WHERE patente = 'HHHH66'")))
                    ' The stay stores the scanned code, and the second scan is checked against it.
                    Assert.Equal(codigo, Valor(bd, "SELECT codDocDescuento FROM venEstacionamiento WHERE patente = 'HHHH66'"))

                    ' The same receipt again: refused as used, and the stay keeps its full price.
                    Ejecutar(form, "ConsultarPatenteExterna", "JJJJ77")
                    Responder("FrmEstacionamientoMensaje", escanear)
                    ' The refusal names the plate that used the code first.
                    Assert.Contains("Documento ya usado (patente HHHH66", Ejecutar(form, "BtnDescuento_Click"))
                    Assert.Contains("$1.800", form.Controls("LblTotal").Text)
                    form.Close()
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Generating debt closes every pending stay at the chosen date and time and moves its amount
    ''' into the debt table.
    ''' </summary>
    <Fact>
    Public Sub GenerarDeuda_CierraLosPendientesALaFechaYHoraElegidas()
        Using bd As New BaseDemo()
            Tarifa(bd, "KKKK88:100")
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim menu = bd.Formulario("FrmMenuPrincipal")
                    ' Controls of a VB form declared WithEvents are properties, hence GetProperty
                    ' rather than GetField.
                    Dim miembro = Function(nombre As String) menu.GetType().GetProperty(nombre, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(menu)
                    ' The pending-stays option is checked before the grid button loads the grid.
                    miembro("rbEstValesPendientes").Checked = True
                    miembro("btnGrillaEstacionamiento").GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(miembro("btnGrillaEstacionamiento"), {EventArgs.Empty})
                    ' 20 minutes ahead, so the stay entered 100 minutes ago counts 120 minutes,
                    ' and 120 × 30 = 3600.
                    Dim fin = Date.Now.AddMinutes(20)
                    ' Armed before BtnGenerarDeuda_Click, which asks for the date and hour in a
                    ' modal form.
                    Responder("FrmFechaHoraDeuda", Sub(f)
                                                       ' The date picker takes the date and the hour picker
                                                       ' the full time.
                                                       CType(f.Controls("DtpFecha"), DateTimePicker).Value = fin.Date
                                                       CType(f.Controls("DtpHora"), DateTimePicker).Value = fin
                                                       CType(f.Controls("BtnAceptar"), Button).PerformClick()
                                                   End Sub)
                    ' Two rows: KKKK88 and the demo's stay still open.
                    Assert.Contains("Deuda generada correctamente para 2 registros", Ejecutar(CType(menu, Form), "BtnGenerarDeuda_Click"))
                    menu.Dispose()
                End Sub)
            Assert.Equal(120L, Convert.ToInt64(Valor(bd, "SELECT estadia FROM VenEstacionamientoDeuda WHERE patente = 'KKKK88'")))
            Assert.Equal(3600D, Convert.ToDecimal(Valor(bd, "SELECT monto FROM VenEstacionamientoDeuda WHERE patente = 'KKKK88'")))
            ' The stay itself is closed with nothing charged; its amount lives only in the debt
            ' row.
            Assert.Equal(0D, Convert.ToDecimal(Valor(bd, "SELECT monto FROM venEstacionamiento WHERE patente = 'KKKK88' AND salida IS NOT NULL")))
        End Using
    End Sub

    ''' <summary>
    ''' Without a gross price for the parking article, no debt is generated and the stay stays open.
    ''' </summary>
    <Fact>
    Public Sub GenerarDeuda_SinPrecioDelArticuloDejaLosPendientes()
        Using bd As New BaseDemo()
            Tarifa(bd, "KKKK88:100")
            ' The parking article's row in the price list has no gross price yet (the column's default).
            bd.Ejecutar("UPDATE venListaDetalleRango SET valorBruto1 = 0 WHERE codbus = 'EST'")
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim menu = bd.Formulario("FrmMenuPrincipal")
                    DteTests.Pulsar(menu, "btnGrillaEstacionamiento")
                    ' Refused before the date of the debt is asked.
                    Assert.Contains("El articulo no tiene valor bruto asignado", Ejecutar(CType(menu, Form), "BtnGenerarDeuda_Click"))
                    menu.Dispose()
                End Sub)
            ' No debt row was written, and the stay is still open.
            Assert.Equal(0L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM VenEstacionamientoDeuda WHERE patente = 'KKKK88'")))
            Assert.Equal(1L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM venEstacionamiento WHERE patente = 'KKKK88' AND salida IS NULL")))
        End Using
    End Sub

    ''' <summary>
    ''' The daily parking close adds up today's charged tickets and discounts; a stay left as debt
    ''' counts as an exit but not as a charged ticket.
    ''' </summary>
    <Fact>
    Public Sub CierreEstacionamiento_ResumeLosCobrosYDescuentosDelDia()
        Using bd As New BaseDemo()
            ' Exit at 1800 with no discount.
            bd.Ejecutar("INSERT INTO venEstacionamiento (codbar, patente, entrada, usuarioEnt, salida, usuarioSal, estadia, monto, montoDescuento) " &
                        "VALUES ('000000000101', 'LLLL11', GETDATE(), 'DEMO', GETDATE(), 'DEMO', 60, 1800, 0)")
            ' Exit charged 900 after a 900 discount.
            bd.Ejecutar("INSERT INTO venEstacionamiento (codbar, patente, entrada, usuarioEnt, salida, usuarioSal, estadia, monto, montoDescuento) " &
                        "VALUES ('000000000102', 'MMMM22', GETDATE(), 'DEMO', GETDATE(), 'DEMO', 60, 900, 900)")
            ' an exit left as a debt: nothing charged
            bd.Ejecutar("INSERT INTO venEstacionamiento (codbar, patente, entrada, usuarioEnt, salida, usuarioSal, estadia, monto, montoDescuento) " &
                        "VALUES ('000000000103', 'VPK404', GETDATE(), 'DEMO', GETDATE(), 'DEMO', 60, 0, 0)")
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim form = CType(bd.Formulario("FrmCierreEstacionamiento"), Form)
                    Dim formularios = form.GetType().Assembly.GetType("Sistema_de_Ventas.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
                    formularios.FrmMenuPrincipal.unRegistro = bd.Nuevo("Registro")
                    form.Show()
                    ' Snapshot taken so the report viewer opened by printing can be found.
                    Dim antes = Application.OpenForms.Cast(Of Form)().ToList()
                    ' Printing raises no message box.
                    Assert.Equal("", Ejecutar(form, "BtnImprimir_Click"))
                    Dim visor = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = "FrmVisorStimulsoft" AndAlso Not antes.Contains(f))
                    Dim textos As New List(Of String)
                    ' Walks the pages rendered in the viewer's report and keeps the text of each
                    ' StiText component, in render order. The access is late-bound.
                    For Each pagina In visor.GetType().GetProperty("StiViewerControl1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(visor).Report.RenderedPages
                        For Each componente In pagina.Components
                            If componente.GetType().Name = "StiText" Then textos.Add(CStr(componente.Text))
                        Next
                    Next
                    ' Joined with "|", so label and value sequences can be matched as one string.
                    Dim informe = String.Join("|", textos)
                    Assert.Contains("Operador|:|TODOS", informe)
                    ' The demo's stay closed today ($2500) and the two above charged, one with its discount; the debt is no ticket charged.
                    Assert.Contains("Tickets cobrados|3|$5200|Descuentos|1|$900|Total recaudado|3|$5200", informe)
                    ' Exits count all four closed stays, the debt one included.
                    Assert.Contains("Salidas|4", informe)
                    visor.Close()
                    form.Close()
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' The three-in-one window embeds the entry, exit and summary forms in panels.
    ''' </summary>
    <Fact>
    Public Sub TresUno_EntradaSalidaYPendientesEnUnaVentana()
        Using bd As New BaseDemo()
            ' Called with no stays, so it inserts nothing.
            Tarifa(bd)
            Dim form = CType(bd.Formulario("FrmTresUno"), Form)
            form.Show()
            ' Finds the panel at any depth and returns the single form embedded in it; Single
            ' fails if the panel holds more than one form, or none.
            Dim embebido = Function(panel As String) form.Controls.Find(panel, True).First().Controls.Cast(Of Form)().Single()
            Dim entrada = embebido("paEntrada")
            Dim sumario = embebido("paSumario")
            entrada.Controls("txtPatente").Text = "NNNN33"
            Ejecutar(entrada, "BtnIngresar_Click")
            ' The summary's refresh tick is called directly rather than waiting for its timer.
            sumario.GetType().GetMethod("TmrRefrescar_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(sumario, {Nothing, EventArgs.Empty})
            ' The demo's car still inside and the one just entered.
            Assert.Equal("Pendientes: 2", sumario.Controls("LblPendientes").Text)
            Dim salida = embebido("paSalida")
            Ejecutar(salida, "ConsultarPatenteExterna", "NNNN33")
            ' The exit form found the ticket of the car just entered.
            Assert.Contains("Ticket N°", salida.Controls("LblIngreso").Text)
            ' Under the minimum stay of 14 minutes, charged as 14 at 30.
            Assert.Equal("Total $420", salida.Controls("LblTotal").Text)
            form.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The self-service kiosk, fed a ticket's digits and Enter, shows the stay and its total.
    ''' </summary>
    <Fact>
    Public Sub AutoServicio_ElTicketLeidoMuestraLaEstadiaYElTotal()
        Using bd As New BaseDemo()
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim menu = bd.Formulario("FrmMenuPrincipal")
                    DteTests.Pulsar(menu, "btnAutoServicio")
                    Dim kiosko = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = "FrmPosAutoServicio")
                    ' The kiosk fills the screen, an upright one (the tests' display lies wide).
                    kiosko.Bounds = New Drawing.Rectangle(0, 0, 1080, 1920)
                    ' The demo's car still inside read by the scanner: ticket 2's digits, then Enter.
                    For Each tecla In "000000000002".Select(Function(c) Keys.D0 + (AscW(c) - 48)).Concat({Keys.Enter})
                        ' Each character becomes Keys.D0 plus its digit, so '2' (code 50) gives 50
                        ' − 48 = 2, that is Keys.D2. Enter follows the last digit. The keys go to
                        ' ProcessCmdKey with an empty Message.
                        kiosko.GetType().GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(kiosko, {New Message(), tecla})
                    Next
                    ' Searches the whole control tree; Single fails if the name is missing or
                    ' repeated.
                    Dim campo = Function(nombre As String) kiosko.Controls.Find(nombre, True).Single()
                    ' Under the minimum stay of 14 minutes, charged as 14 at 30; both in view.
                    Assert.Equal("14", campo("txtEstadiaMinutos").Text)
                    ' The kiosk shows the amount with two decimals after a comma.
                    Assert.Equal("$420,00", campo("txtTotalPagar").Text)
                    ' A height above zero in each field shows it is laid out in the upright
                    ' window.
                    Assert.True(campo("txtEstadiaMinutos").Height > 0 AndAlso campo("txtTotalPagar").Height > 0)
                    kiosko.Close()
                    menu.Dispose()
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' After the kiosk issues a paid stay's receipt, the keyboard focus must be back on the kiosk.
    ''' </summary>
    <Fact>
    Public Sub AutoServicio_TrasLaBoletaDeUnPagoElKioscoRecibeLasTeclas()
        Using bd As New BaseDemo()
            ' Only the printer setup is needed; the spool path is not checked here.
            PuntoVentaTests.Impresora(bd)
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim menu = bd.Formulario("FrmMenuPrincipal")
                    DteTests.Pulsar(menu, "btnAutoServicio")
                    Dim kiosko = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = "FrmPosAutoServicio")
                    PuntoVentaTests.EmpresaDte(kiosko)
                    ' The paid stay's receipt as the kiosk issues it, its DTE's track-id box answered: the scanner's keys
                    ' reach the window with the keyboard focus, which must be the kiosk again.
                    Contestando(Sub() kiosko.GetType().GetMethod("GuardarIngresoBoleta", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(kiosko, {"EST", 14, 30D, "2", "0210|00"}))
                    ' Stay 2 records the receipt issued for it.
                    Assert.Equal(3003L, Convert.ToInt64(Valor(bd, "SELECT numBoleta FROM venEstacionamiento WHERE codEstacionamiento = 2")))
                    ' Without the focus, a scanner's next keys would not reach the kiosk.
                    Assert.True(kiosko.ContainsFocus)
                    kiosko.Close()
                    menu.Dispose()
                End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' A discount rule for a branch is refused with a value of zero and saved with a positive one.
    ''' </summary>
    <Fact>
    Public Sub DescuentosEstacionamiento_GrabaLaReglaDeUnaSucursal()
        Using bd As New BaseDemo()
            Dim form = CType(bd.Formulario("FrmDescuentosEstacionamiento"), Form)
            ' The contract variable is set before the form loads.
            bd.Variable("idContrato") = 1
            ' Loading raises no message box.
            Assert.Equal("", Contestando(Sub() form.Show()))
            ' Returned as Object, so SelectedValue and Value are set late-bound on whatever
            ' control type each name has.
            Dim control = Function(nombre As String) CObj(form.Controls.Find(nombre, True).First())
            control("CmbSucursal").SelectedValue = 1
            control("CmbTipoDescuento").SelectedValue = "pesos"
            control("IntDesde").Value = 5000
            control("IntHasta").Value = 9999
            control("IntValor").Value = 0
            ' A value of zero is refused with the field's message.
            Assert.Contains("Descuento ($): Debe ser mayor a 0", Ejecutar(form, "BtnGrabar_Click"))
            control("IntValor").Value = 500
            Ejecutar(form, "BtnGrabar_Click")
            ' The rule is saved with its range, 5000 to 9999, and 500 in pesos.
            Assert.Equal(1L, Convert.ToInt64(Valor(bd, "SELECT COUNT(*) FROM venEstacionamientoDescuentos WHERE id_sucursal = 1 AND tipo_descuento = 'pesos' AND valor = 500 AND desde = 5000 AND hasta = 9999")))
            form.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Changing a rule's state with none selected is refused, and the stored rule is left as it
    ''' was.
    ''' </summary>
    <Fact>
    Public Sub DescuentosEstacionamiento_TrasRecargarLaListaSinElegirReglaNoCambiaSuEstado()
        Using bd As New BaseDemo()
            Dim form = CType(bd.Formulario("FrmDescuentosEstacionamiento"), Form)
            bd.Variable("idContrato") = 1
            Assert.Equal("", Contestando(Sub() form.Show()))
            ' The branch chosen reloads the list of its rules (the demo's one) and leaves none selected.
            CObj(form.Controls.Find("CmbSucursal", True).First()).SelectedValue = 1
            ' The reload leaves no rule selected, so the state change is refused.
            Assert.Contains("No hay reglas de descuento", Ejecutar(form, "BtnCambiarEstado_Click"))
            ' The demo's rule stays active.
            Assert.True(Convert.ToBoolean(Valor(bd, "SELECT activo FROM venEstacionamientoDescuentos WHERE id_sucursal = 1")))
            form.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Printing the voucher from the grid prints the stay's plate and its ticket code.
    ''' </summary>
    <Fact>
    Public Sub Grilla_ImprimirValeReimprimeLaPatenteYElTicketDeLaEstadia()
        ' A temporary folder unique to this run, where the print server writes
        ' ESTACIONAMIENTO.prn.
        Dim carpeta = Path.Combine(Path.GetTempPath(), "spool-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(carpeta)
        ' Both are disposed when the Using block ends; the file is read only after that.
        Using bd As New BaseDemo(), servidor As New ServidorImpresion(carpeta, "ESTACIONAMIENTO")
            bd.Variable("imp_Estacionamiento") = "ESTACIONAMIENTO"
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim menu = bd.Formulario("FrmMenuPrincipal")
                    DteTests.Pulsar(menu, "btnGrillaEstacionamiento")
                    ' The grid is a non-public WithEvents property of the menu.
                    Dim grilla = CType(menu.GetType().GetProperty("dgvEstacionamiento", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(menu), DataGridView)
                    ' The demo's car still inside, ticket 2.
                    grilla.CurrentCell = grilla.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("dgvEstacionamientoPatente").Value) = "WXYZ34").Cells(0)
                    ' Prints the voucher for the grid's current row.
                    DteTests.Pulsar(menu, "btnEstImprimirVale")
                    menu.Dispose()
                End Sub)
            ' The printer variable is cleared before the database is released.
            bd.Variable("imp_Estacionamiento") = ""
        End Using
        ' The printed PostScript's text, through Ghostscript.
        Dim gs = Process.Start(New ProcessStartInfo("gs", "-q -dSAFER -dBATCH -dNOPAUSE -sDEVICE=txtwrite -sOutputFile=- """ & Path.Combine(carpeta, "ESTACIONAMIENTO.prn") & """") With {
                               .UseShellExecute = False, .RedirectStandardOutput = True})
        ' Ghostscript's txtwrite device writes the text to standard output; ReadToEnd returns once
        ' that stream closes.
        Dim vale = gs.StandardOutput.ReadToEnd()
        ' The folder is deleted before the assertions, so a failing assertion does not leave it
        ' behind.
        Directory.Delete(carpeta, True)
        Assert.Contains("Patente: WXYZ34", vale)
        ' Ticket 2 appears as its 12-digit bar code.
        Assert.Contains("000000000002", vale)
    End Sub

    ''' <summary>
    ''' The entry camera button starts the camera program with the company and the connection string
    ''' on its command line.
    ''' </summary>
    <Fact>
    Public Sub LprEntrada_IniciaLaCamaraConLaEmpresaYLaConexion()
        Using bd As New BaseDemo()
            ' ExecuteCommand starts the program through cmd, which the win32 stand-in gives.
            Environment.SetEnvironmentVariable("PATH", Path.Combine(BaseDemo.Raiz(), "stubs", "win32") & ":" & Environment.GetEnvironmentVariable("PATH"))
            ' The handler looks for the camera programs beside the process's base folder, here the tests'.
            Dim carpeta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Estacionamiento")
            ' Links the built camera folder beside the tests only when the link is missing, and
            ' waits for ln to finish.
            If Not Directory.Exists(carpeta) Then Process.Start("ln", "-s """ & Path.Combine(BaseDemo.Raiz(), "020_SistemadeVentas", "src", "bin", "Debug", "Estacionamiento") & """ """ & carpeta & """").WaitForExit()
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim menu = bd.Formulario("FrmMenuPrincipal")
                    ' The menu gets a Registro from bd.Nuevo, and Leer is called on it before the
                    ' button is pressed.
                    menu.unRegistro = bd.Nuevo("Registro")
                    menu.unRegistro.Leer()
                    ' Starting the camera raises no message box.
                    Assert.Equal("", Contestando(Sub() DteTests.Pulsar(menu, "btnEstLprEntrada")))
                    menu.Dispose()
                End Sub)
            ' Reads a process's command line from /proc, turning the NUL separators into spaces.
            ' An IOException, as when the process has already ended, gives an empty string.
            Dim linea = Function(p As Process)
                            Try
                                Return File.ReadAllText("/proc/" & p.Id & "/cmdline").Replace(ChrW(0), " ")
                            Catch ex As IOException
                                Return ""
                            End Try
                        End Function
            Dim camara As Process = Nothing
            ' Polls up to 100 times, 200 ms apart, about 20 seconds in all, since the program
            ' starts separately from this thread.
            For intento = 1 To 100
                ' The arguments are separated by "|": DEMO, then the connection string, then more.
                camara = Process.GetProcesses().FirstOrDefault(Function(p) linea(p).Contains("PeldarexZktecoLprEntrada.exe DEMO|" & bd.StrCon & "|"))
                If camara IsNot Nothing Then Exit For
                Threading.Thread.Sleep(200)
            Next
            Assert.NotNull(camara)
            ' The camera process is killed so it does not outlive the test.
            camara.Kill()
        End Using
    End Sub
End Class
