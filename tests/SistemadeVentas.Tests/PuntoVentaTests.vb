''' <summary>
''' The point of sale: FrmIngresoBoleta as FrmMenuPrincipal.GeneraDte opens it (the demo cash desk 1 of branch 1, cashier 1),
''' driven through its own members on the seeded demo database (BaseDemo, GrillasPuntoVentaTests.vb); the
''' receipt printer is the stand-in's spool file.
''' </summary>
Public Class PuntoVentaTests

    ''' <summary>
    ''' Scans two articles by barcode, pays 20000 in cash and checks what one cash sale leaves
    ''' behind: the header, lines, payment, ticket, DTE XML and point-of-sale documents list. The
    ''' total is VAT-inclusive. The first barcode is 11900 (the price the price check shows for it),
    ''' which leaves 14875 − 11900 = 2975 for the second. The net is 14875 / 1.19 = 12500, VAT is
    ''' 12500 × 19 % = 2375, and the change is 20000 − 14875 = 5125.
    ''' </summary>
    <Fact>
    Public Sub BoletaEfectivo_DosArticulosPorCodigoDeBarras_GrabadaConPagoVueltoYDteConSusTotales()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' The spool path is taken before the desk opens, so the ticket Pagar prints can be
            ' read back from this test's own folder.
            Dim spool = Impresora(bd)
            Dim frm = Abrir(bd)
            ' Each Leer types a code and fires the desk's Enter handler, the same path a barcode
            ' scanner takes.
            Leer(frm, "7800000000016")
            Leer(frm, "7800000000023")
            ' TxtTotal holds the whole amount with no thousands separator, so it is compared as
            ' plain digits.
            Assert.Equal("14875", DocumentosTests.Campo(frm, "TxtTotal").Text)
            DocumentosTests.Campo(frm, "TxtPago").Text = "20000"
            ' Pagar issues the receipt against the amount typed in TxtPago and writes the folio it
            ' used into txtNuminv.
            frm.Pagar()

            ' 3003 is the folio every test here expects for the first receipt issued on its own
            ' BaseDemo.
            Assert.Equal("3003", DocumentosTests.Campo(frm, "txtNuminv").Text)
            ' The amounts are cast to int before being turned into text, so stored decimals do not
            ' affect the joined string compared here.
            Assert.Equal("14875|12500|2375|S", DocumentosTests.Valor(bd, "SELECT CAST(CAST(total AS int) AS varchar) + '|' + CAST(CAST(neto AS int) AS varchar) + '|' + CAST(CAST(iva AS int) AS varchar) + '|' + flgimp FROM venEncabezado WHERE grudoc = 10 AND codsii = 39 AND numinv = 3003"))
            ' its two lines, each with its article's cost (Margen de Ventas)
            Assert.Equal("2|7200", DocumentosTests.Valor(bd, "SELECT CAST(COUNT(*) AS varchar) + '|' + CAST(CAST(SUM(costo) AS int) AS varchar) FROM venDetalle WHERE grudoc = 10 AND coddoc = 4 AND numinv = 3003"))
            ' tipopago 1 is the cash payment, with the 5125 change computed above. idcierre 2 is
            ' the same correlativo that the cash-close test reads for its closing.
            Assert.Equal("1|20000|5125|2", DocumentosTests.Valor(bd, "SELECT CAST(tipopago AS varchar) + '|' + CAST(CAST(montopago AS int) AS varchar) + '|' + CAST(CAST(vuelto AS int) AS varchar) + '|' + CAST(idcierre AS varchar) FROM pvtPagos WHERE tipdoc = 39 AND numdoc = 3003"))
            ' The ticket text must carry the new folio and the change, as printed to BOLETAS.prn.
            Dim ticket = IO.File.ReadAllText(spool)
            Assert.Contains("N° 3003", ticket)
            Assert.Contains("VUELTO 5125", ticket)
            ' The DTE 39 carries the receipt's own totals: its prices include the VAT.
            Assert.Contains("<MntNeto>12500</MntNeto><MntExe>0</MntExe><TasaIVA>19</TasaIVA><IVA>2375</IVA><MntTotal>14875</MntTotal>",
                            DocumentosTests.Valor(bd, "SELECT xml FROM VenDte WHERE codsii = 39 AND numinv = 3003"))

            ' The list filter covers today, document group 10 and point of sale 1. Date.Now is
            ' stored as its string form because the dictionary holds strings.
            Dim filtro As New Dictionary(Of String, String) From {
                {"FecIni", Date.Now}, {"FecFin", Date.Now}, {"Rut", "0"}, {"GruDoc", "10"}, {"CodDoc", "0"}, {"codloc", "0"}, {"FlgImp", ""},
                {"puntoventa", "1"}, {"codpag", "0"}, {"login", "*"}, {"vendedor", "0"}, {"cajero", "0"}, {"unineg", "0"}, {"contab", "-1"},
                {"numdoc", ""}, {"origen", "-1"}, {"muestraCompra", "0"}}
            ' Assert.Single also fails if the receipt appears twice, so one row per document is
            ' checked, not just presence.
            Dim grilla As Data.DataTable = bd.Nuevo("ClsEncabezado").Lista_DocumentosPV(filtro).Tables(0)
            Assert.Single(grilla.Select("numinv = 3003"))
        End Using
    End Sub

    ''' <summary>
    ''' An empty desk must refuse to issue: no folio, no header and a message to the cashier.
    ''' </summary>
    <Fact>
    Public Sub BoletaSinLineas_NoSeEmite()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd)
            ' The folio starts non-empty, so reading "" afterwards shows that EmitirBoleta cleared
            ' it rather than leaving it untouched.
            Dim folio As String = "x"
            frm.EmitirBoleta(folio, "")
            Assert.Equal("", folio)
            ' The folio the first receipt would take is still unused.
            Assert.Equal("0", DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE numinv = 3003"))
            ' The message shown is expected to mention articles.
            Assert.Contains("artículos", CStr(DocumentosTests.Campo(frm, "LblMensaje").Text))
        End Using
    End Sub

    ''' <summary>
    ''' One cash sale, a 2000 withdrawal, a bill count and the closing of the cash desk. The test
    ''' then reads the closing row and the report it opens, and checks that a second closing is
    ''' refused.
    ''' </summary>
    <Fact>
    Public Sub Caja_SalidaConteoYCierre_DiferenciaYInforme013()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Impresora(bd)
            Dim frm = Abrir(bd)
            ' One unit of 0101001 (11900) is added directly, skipping the barcode. No payment is
            ' typed before Pagar.
            frm.AgregaLinea("0101001", 1D, 0D, "")
            frm.Pagar()
            ' The cash movement form saves concept 2, the withdrawal concept the picker test finds
            ' by "RETIRO", for 2000.
            Dim mov = bd.Formulario("FrmMovimientosCaja")
            mov.Show()
            DocumentosTests.Campo(mov, "TxtConcepto").Text = "2"
            DocumentosTests.Campo(mov, "TxtMonto").Text = "2000"
            Assert.True(mov.Grabar())
            ' The count form exposes its denominations as a DataTable. Select(...)(0) throws if a
            ' denomination row is missing from the seed.
            Dim conteo = bd.Formulario("FrmIgresoefectivo")
            conteo.Show()
            Dim billetes As Data.DataTable = DocumentosTests.Campo(conteo, "DgvEfectivo").DataSource
            ' The counted cash is 2×20000 + 10000 + 5000 + 2×2000 + 500 + 3×100 = 59800.
            billetes.Select("valor = 20000")(0)("cantidad") = 2
            billetes.Select("valor = 10000")(0)("cantidad") = 1
            billetes.Select("valor = 5000")(0)("cantidad") = 1
            billetes.Select("valor = 2000")(0)("cantidad") = 2
            billetes.Select("valor = 500")(0)("cantidad") = 1
            billetes.Select("valor = 100")(0)("cantidad") = 3
            ' Grabar returns 2, the same correlativo that the closing query below filters on.
            Assert.Equal(2L, conteo.Grabar())

            Dim cierre = bd.Formulario("FrmCerrarCaja")
            ' Tag is set to 0 before Show so the closing form reads it while loading.
            cierre.Tag = 0
            cierre.Show()
            ' The first Cerrar succeeds; the same call at the end is expected to fail once the
            ' desk is closed.
            Assert.True(cierre.Cerrar())
            ' Sales total 17850 = 11900 cash + 5950 debit, as the report lines show. Withdrawals
            ' are 2000. The row stores 59900 and the counted 59800, and the difference is 59800 −
            ' 59900 = −100.
            Assert.Equal("1|17850|2000|59900|59800|-100", DocumentosTests.Valor(bd, "SELECT CAST(estado AS varchar) + '|' + CAST(CAST(totalventas AS int) AS varchar) + '|' + CAST(CAST(totalsalidas AS int) AS varchar) + '|' + CAST(CAST(efectivocaja AS int) AS varchar) + '|' + CAST(CAST(efectivo AS int) AS varchar) + '|' + CAST(CAST(diferencia AS int) AS varchar) FROM pvtMovCajaEnc WHERE correlativo = 2"))
            ' Closing opens the Stimulsoft viewer. Single fails if the report form did not open or
            ' opened twice.
            Dim visor = Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Single(Function(f) f.GetType().Name = "FrmVisorStimulsoft")
            Dim textos As New List(Of String)
            ' The StiText texts of every rendered page are collected in render order, so
            ' neighbouring cells sit side by side once joined with "|".
            For Each pagina In DocumentosTests.Campo(visor, "StiViewerControl1").Report.RenderedPages
                For Each componente In pagina.Components
                    If componente.GetType().Name = "StiText" Then textos.Add(CStr(componente.Text))
                Next
            Next
            Dim informe = String.Join("|", textos)
            Assert.Contains("CIERRE DE CAJA", informe)
            ' Each payment form is followed by its amount; cash 11900 and debit 5950 make up the
            ' 17850 above.
            Assert.Contains("EFECTIVO|11900|TARJETA DEBITO|5950", informe)
            ' Report amounts use a comma decimal separator with two decimals, unlike the integer
            ' casts of the SQL checks.
            Assert.Contains("RETIRO DE EFECTIVO|2000,00", informe)
            Assert.Contains("TOTAL EFECTIVO CAJA|59900,00", informe)
            ' A denomination row reads value, count and subtotal: 20000 × 2 = 40000.
            Assert.Contains("20000|2|40000,00", informe)
            Assert.Contains("TOTAL EFECTIVO SISTEMA|59800,00", informe)
            ' A desk already closed cannot be closed again.
            Assert.False(cierre.Cerrar())
        End Using
    End Sub

    ''' <summary>
    ''' The payment-form editor proposes the next code, refuses a nameless save, stores the name in
    ''' upper case and reads an existing form back.
    ''' </summary>
    <Fact>
    Public Sub FormaPago_NuevaGrabadaYLeida_SinNombreRechazada()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmFormaPago")
            frm.Show()
            ' Codes 1 and 2 already exist in the demo data, so 3 is proposed.
            Assert.Equal("3", DocumentosTests.Campo(frm, "TxtCodigo").Text)
            ' Grabar returns False while TxtNombre is empty.
            Assert.False(frm.Grabar())
            DocumentosTests.Campo(frm, "TxtNombre").Text = "cheque al dia"
            ' The third type entry is stored as "C"; the name comes back as CHEQUE AL DIA with
            ' activo 1.
            DocumentosTests.Campo(frm, "CmbTipo").SelectedIndex = 2
            Assert.True(frm.Grabar())
            Assert.Equal("CHEQUE AL DIA|C|1", DocumentosTests.Valor(bd, "SELECT nompag + '|' + tippag + '|' + CAST(activo AS varchar) FROM cobFormasPago WHERE codpag = 3"))
            ' Nuevo clears the form so Leer loads code 2 over empty fields.
            frm.Nuevo()
            DocumentosTests.Campo(frm, "TxtCodigo").Text = "2"
            Assert.True(frm.Leer())
            Assert.Equal("TARJETA DEBITO", DocumentosTests.Campo(frm, "TxtNombre").Text)
            ' The stored type of code 2 maps back to the second combo entry.
            Assert.Equal(1, DocumentosTests.Campo(frm, "CmbTipo").SelectedIndex)
        End Using
    End Sub

    ''' <summary>
    ''' An accounting account typed on a new payment form is saved to ctacontable exactly as
    ''' entered.
    ''' </summary>
    <Fact>
    Public Sub FormaPago_NuevaConCuentaContable_GrabaLaCuentaComoSeDio()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmFormaPago")
            frm.Show()
            DocumentosTests.Campo(frm, "TxtNombre").Text = "cheque a fecha"
            DocumentosTests.Campo(frm, "TxtCuenta").Text = "1101003"
            Assert.True(frm.Grabar())
            ' The row is still code 3, the code proposed on opening.
            Assert.Equal("1101003", DocumentosTests.Valor(bd, "SELECT ctacontable FROM cobFormasPago WHERE codpag = 3"))
        End Using
    End Sub

    ''' <summary>
    ''' The point-of-sale parameters are saved from the form and read back through a separate
    ''' ParamPuntoVenta object.
    ''' </summary>
    <Fact>
    Public Sub ParametrosPuntoVenta_GrabadosYLeidos()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmParametrosPuntoVenta")
            frm.Show()
            ' The maximum discount may be shown with decimals after a comma, so only the integer
            ' part is compared.
            Assert.Equal("10", CStr(DocumentosTests.Campo(frm, "Txtmaxdescuento").Text).Split(","c)(0))
            DocumentosTests.Campo(frm, "Txtmaxdescuento").Text = "15"
            DocumentosTests.Campo(frm, "ChkMultiBodegas").Checked = True
            Assert.True(frm.Grabar())
            ' A fresh ParamPuntoVenta object reads the stored row, not the form's fields.
            Dim leidos = bd.Nuevo("ParamPuntoVenta")
            Assert.True(leidos.Leer())
            Assert.Equal(15D, CDec(leidos.maxdescuento))
            ' The checked box is stored as 1.
            Assert.Equal(1, CInt(leidos.MultiBodegas))
        End Using
    End Sub

    ''' <summary>
    ''' Two card sales through the stub terminal. For each it checks the folio, the terminal's last
    ''' message and the payment; then the promotion, the ticket, the DTE discount and the payment
    ''' file the terminal leaves for each operation.
    ''' </summary>
    <Fact>
    Public Sub BoletaTarjeta_TerminalTransbankApruebaDosVentas_PagosYUnArchivoDePagoCadaUna()
        ' Using disposes in reverse order, so the dialogs go first, then the terminal processes,
        ' then the database.
        Using bd As New BaseDemo(), terminal As New TerminalTbk(), avisos As New Dialogos()
            ' What the terminal's dialog (FrmPtbk) shows until it ends by itself; the program's message boxes (the DTE's track number) are closed.
            Dim vistos As New List(Of String)
            ' Each time an FrmPtbk appears, its Label3 text is appended, so the list keeps the
            ' order of the terminal's messages.
            avisos.Respuestas("FrmPtbk") = Sub(f) vistos.Add(CStr(DocumentosTests.Campo(f, "Label3").Text))
            ' The payment files, after the terminal and the sale's operation number (1 and 2 on a terminal just started).
            Dim archivo = Function(operacion As Integer) IO.Path.Combine(Windows.Forms.Application.StartupPath, "tbk", "T0000001_" & operacion & ".txt")
            ' Files left by earlier runs are removed so the StartsWith checks read this run's
            ' files. File.Delete does not throw when a file is missing.
            IO.File.Delete(archivo(1))
            IO.File.Delete(archivo(2))
            Dim spool = Impresora(bd)
            ' dirini points the program at the generated config.ini, whose port key leads to the
            ' pseudo-terminal.
            bd.Variable("dirini") = terminal.ConfigIni
            Dim frm = Abrir(bd)
            ' The second pass issues 3004 on the same open desk.
            For Each numero In {3003, 3004}
                vistos.Clear()
                frm.AgregaLinea("0101002", 2D, 0D, "")
                ' Payment form 2 is the debit card (TARJETA DEBITO), which routes Pagar through
                ' the terminal.
                DocumentosTests.Campo(frm, "CmbFormaPago").SelectedValue = 2
                frm.Pagar()
                Assert.Equal(CStr(numero), DocumentosTests.Campo(frm, "txtNuminv").Text)
                ' The last message before the dialog closed by itself must be the approval.
                Assert.Equal("APROBADO", vistos.LastOrDefault())
                ' The demo promotion VERANO: 10 % off two units.
                Assert.Equal("2|5355|0", DocumentosTests.Valor(bd, "SELECT CAST(tipopago AS varchar) + '|' + CAST(CAST(montopago AS int) AS varchar) + '|' + CAST(CAST(vuelto AS int) AS varchar) FROM pvtPagos WHERE tipdoc = 39 AND numdoc = " & numero))
            Next
            ' VERANO takes 10 % of 2 × 2975 = 5950, that is 595, leaving 5355 to pay.
            Assert.Equal("VERANO|595", DocumentosTests.Valor(bd, "SELECT idpromocion + '|' + CAST(CAST(monto AS int) AS varchar) FROM pvtDetallePromociones WHERE tipdoc = 39 AND numdoc = 3003"))
            Assert.Contains("DESCUENTO -595", IO.File.ReadAllText(spool))
            Assert.Contains("<DescuentoMonto>595</DescuentoMonto>", DocumentosTests.Valor(bd, "SELECT xml FROM VenDte WHERE codsii = 39 AND numinv = 3003"))
            ' Each file carries the operation number of its sale (100001, then 100002) and the
            ' same 5355.
            Assert.StartsWith("2|0210|00|597000000001|T0000001|0|100001|5355|", IO.File.ReadAllText(archivo(1)))
            Assert.StartsWith("2|0210|00|597000000001|T0000001|0|100002|5355|", IO.File.ReadAllText(archivo(2)))
        End Using
    End Sub

    ''' <summary>
    ''' The terminal sends its long replies in two halves 300 ms apart; the sale must still be
    ''' approved and saved.
    ''' </summary>
    <Fact>
    Public Sub BoletaTarjeta_RespuestaDelTerminalEnDosLecturas_VentaAprobadaYGrabada()
        ' pausa sets the stub's TBK_PAUSA for this terminal only.
        Using bd As New BaseDemo(), terminal As New TerminalTbk(pausa:=300), avisos As New Dialogos()
            ' The terminal's dialog ends by itself.
            avisos.Respuestas("FrmPtbk") = Sub(f)
                                           End Sub
            ' VentaConTarjeta makes one card sale of two 0101002 on this terminal.
            Dim caja = VentaConTarjeta(bd, terminal)
            Assert.Equal("3003", DocumentosTests.Campo(caja, "txtNuminv").Text)
            Assert.Equal("2|5355", DocumentosTests.Valor(bd, "SELECT CAST(tipopago AS varchar) + '|' + CAST(CAST(montopago AS int) AS varchar) FROM pvtPagos WHERE tipdoc = 39 AND numdoc = 3003"))
        End Using
    End Sub

    ''' <summary>
    ''' With a second promotion on family 01, one unit gets the only promotion that applies. Two
    ''' units make the desk ask which one to use in FrmSeleccionDescuento, and a different article
    ''' takes the family promotion again.
    ''' </summary>
    <Fact>
    Public Sub Promociones_UnaAplicadaSolaYDosElegidasEnFrmSeleccionDescuento()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' A second active promotion, on the family 01 of both demo articles: 500 off a unit from one unit.
            bd.Ejecutar("INSERT INTO pvtPromociones (tipo, idpromocion, descripcion, fecini, fecfin, activo, cantidad, monto) VALUES (2, 'FAMILIA', 'FAMILIA 01', GETDATE(), DATEADD(day, 1, GETDATE()), 1, 1, 500)")
            ' The filter ties FAMILIA to family code 01.
            bd.Ejecutar("INSERT INTO pvtPromocionesFiltro (tipo, idpromocion, tipofiltro, codfam) VALUES (2, 'FAMILIA', 1, '01')")
            ' The handler moves to the second row of the choice and confirms with BtnPagos, as a
            ' cashier would.
            avisos.Respuestas("FrmSeleccionDescuento") = Sub(f)
                                                             Dim grilla = CType(f.Controls("DgvDescuento"), Windows.Forms.DataGridView)
                                                             grilla.CurrentCell = grilla.Rows(1).Cells(1)
                                                             CType(f.Controls("BtnPagos"), Windows.Forms.Button).PerformClick()
                                                         End Sub
            Dim frm = Abrir(bd)
            frm.AgregaLinea("0101002", 1D, 0D, "")
            ' Only FAMILIA reaches one unit: 2975 − 500 = 2475.
            Assert.Equal("2475", DocumentosTests.Campo(frm, "TxtTotal").Text)
            ' The second unit reaches VERANO too: the second row of the choice.
            frm.AgregaLinea("0101002", 1D, 0D, "")
            ' VERANO is chosen: 5950 − 595 = 5355.
            Assert.Equal("5355", DocumentosTests.Campo(frm, "TxtTotal").Text)
            frm.AgregaLinea("0101001", 1D, 0D, "")
            ' 0101001 takes FAMILIA on its unit: 5355 + 11900 − 500 = 16755.
            Assert.Equal("16755", DocumentosTests.Campo(frm, "TxtTotal").Text)
        End Using
    End Sub

    ''' <summary>
    ''' The terminal menu's buttons are driven against the stub after one card sale: last sale,
    ''' voids (cancelled, unknown, approved, repeated), totals and the terminal closing. Each button
    ''' is judged by the last message its dialog showed.
    ''' </summary>
    <Fact>
    Public Sub MenuTbk_UltimaVentaAnulacionTotalesYCierre_RespondidosPorElTerminal()
        Using bd As New BaseDemo(), terminal As New TerminalTbk(), avisos As New Dialogos()
            ' What each terminal dialog (FrmPtbk) shows until it closes; the void's number typed in FrmIngresoTouch.
            Dim vistos As New List(Of String), numero = "", cancelar = False
            avisos.Respuestas("FrmPtbk") = Sub(f) vistos.Add(CStr(DocumentosTests.Campo(f, "Label3").Text))
            avisos.Respuestas("FrmIngresoTouch") = Sub(f)
                                                       DocumentosTests.Campo(f, "Ingreso").Text = numero
                                                       If cancelar Then
                                                           ' ProcessCmdKey is non-public and is called with
                                                           ' Escape, the key the prompt handles as cancel.
                                                           f.GetType().GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New Windows.Forms.Message(), Windows.Forms.Keys.Escape})
                                                       Else
                                                           f.Close()
                                                       End If
                                                   End Sub
            ' The sale must exist first so there is a transaction to report and to void.
            Dim caja = VentaConTarjeta(bd, terminal)
            Dim menu = bd.Formulario("FrmMENUTBK")
            ' pulsar clears the messages, sets the number to type and runs the button's Click
            ' handler. It returns the last FrmPtbk message, or Nothing when no terminal dialog
            ' appeared.
            Dim pulsar = Function(boton As String, anular As String) As String
                             numero = anular
                             vistos.Clear()
                             menu.GetType().GetMethod(boton & "_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(menu, {Nothing, EventArgs.Empty})
                             Return vistos.LastOrDefault()
                         End Function
            Assert.Equal("COMPLETADO CORRECTAMENTE", pulsar("BtnTBKUltimaVenta", ""))
            ' The sale's number typed and the dialog left with Escape: nothing is sent to the terminal.
            cancelar = True
            ' Nothing means the cancelled prompt never reached the terminal.
            Assert.Null(pulsar("BtnTBKAnularVenta", "1"))
            cancelar = False
            ' Operation 9 does not exist on a terminal that has made one sale.
            Assert.Equal("NO EXISTE TRANSACCIÓN PARA ANULAR", pulsar("BtnTBKAnularVenta", "9"))
            Assert.Equal("APROBADO", pulsar("BtnTBKAnularVenta", "1"))
            ' Operation 1 is approved the first time it is voided and refused the second time.
            Assert.Equal("TRANSACCIÓN YA FUE ANULADA", pulsar("BtnTBKAnularVenta", "1"))
            Assert.Equal("COMPLETADO CORRECTAMENTE", pulsar("BtnTBKTotales", ""))
            Assert.Equal("APROBADO", pulsar("BtnTBKCerrarPos", ""))
        End Using
    End Sub

    ''' <summary>
    ''' The price check reads its price list from the demo config.ini and shows the VAT-inclusive
    ''' price of the code typed, formatted with "$" and a dot for thousands.
    ''' </summary>
    <Fact>
    Public Sub ConsultaPrecios_ListaDeLaConfiguracionDemo_PrecioConIvaPorCodigoDeBarras()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' The repository's own config.ini, found under BaseDemo.Raiz.
            bd.Variable("dirini") = IO.Path.Combine(BaseDemo.Raiz(), "020_SistemadeVentas", "src", "config.ini")
            Dim frm = bd.Formulario("FrmConsultaPrecios")
            frm.Show()
            DocumentosTests.Campo(frm, "TxtCodigo").Text = "7800000000016"
            ' The KeyPress handler is fired with character 13, Enter, as the scanner would.
            frm.GetType().GetMethod("TxtCodigo_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, New Windows.Forms.KeyPressEventArgs(ChrW(13))})
            Assert.Equal("$ 11.900", DocumentosTests.Campo(frm, "LblPrecio").Text)
            frm.Close()
        End Using
    End Sub

    ''' <summary>
    ''' A card sale through the integrated terminal stub is saved, then voided from its own menu.
    ''' </summary>
    <Fact>
    Public Sub BoletaTarjeta_TerminalSoltarix_VentaGrabadaYAnuladaDesdeElMenu()
        ' SoltarixTerminal reads its port from the PUERTOGETNET key of the generated config.ini.
        Using bd As New BaseDemo(), terminal As New TerminalTbk("SoltarixTerminal", "PUERTOGETNET"), avisos As New Dialogos()
            ' The terminal's dialog ends by itself; the void's InputBox (a plain form) gets the sale's operation.
            avisos.Respuestas("Frm_Soltarix") = Sub(f)
                                                End Sub
            ' The void's prompt is a plain Form: its single TextBox gets operation 1 and its
            ' accept button confirms.
            avisos.Respuestas("Form") = Sub(f)
                                            f.Controls.OfType(Of Windows.Forms.TextBox)().Single().Text = "1"
                                            f.AcceptButton.PerformClick()
                                        End Sub
            Dim caja = VentaConTarjeta(bd, terminal)
            Assert.Equal("3003", DocumentosTests.Campo(caja, "txtNuminv").Text)
            ' The query has no WHERE, so it expects PvtGnetTrans to hold just this sale's row.
            Dim venta = "SELECT CAST(Amount AS varchar) + '|' + CAST(OperationId AS varchar) + '|' + CAST(AnulacionId AS varchar) FROM PvtGnetTrans"
            ' Two 0101002 with the demo promotion VERANO (10 %): 5.355.
            Assert.Equal("5355|1|0", DocumentosTests.Valor(bd, venta))
            ' The payment joins tipopago to the tbk column, which holds 1|0|DB|Aprobado for this
            ' sale.
            Assert.Equal("2|1|0|DB|Aprobado", DocumentosTests.Valor(bd, "SELECT CAST(tipopago AS varchar) + '|' + tbk FROM pvtPagos WHERE tipdoc = 39 AND numdoc = 3003"))

            Dim menu = bd.Formulario("FrmMenuSoltaRix")
            menu.Show()
            ' The Click handler is called directly through reflection because it is non-public.
            menu.GetType().GetMethod("BtnTBKAnularVenta_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(menu, {Nothing, EventArgs.Empty})
            ' After the void, the same row keeps the amount and operation 1 and shows 2 in
            ' AnulacionId.
            Assert.Equal("5355|1|2", DocumentosTests.Valor(bd, venta))
        End Using
    End Sub

    ''' <summary>
    ''' A cash concept is created with a given type and then with none; the list loads it and opens
    ''' it for editing.
    ''' </summary>
    <Fact>
    Public Sub ConceptoDeCaja_NuevoConElCodigoSiguiente_EdicionOK()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmClasificacionConceptos")
            ' The form reads the dictionary from Tag and writes EdicionOK back into the same
            ' instance after saving, which is read once the form is closed.
            Dim datos As New Dictionary(Of String, String) From {{"Nuevo", "True"}, {"Edicion", "False"}, {"Id", ""}, {"Descripcion", ""}}
            ' tipoconcepto is set before Show so the proposed code follows it.
            frm.tipoconcepto = "3"
            frm.Tag = datos
            frm.Show()
            ' The next free code for type 3 is 3.
            Assert.Equal("3", DocumentosTests.Campo(frm, "TxtCodigo").Text)
            ' An empty description is refused.
            Assert.False(frm.Grabar())
            DocumentosTests.Campo(frm, "TxtDescripcion").Text = "pago de flete"
            Assert.True(frm.Grabar())
            frm.Close()
            Assert.Equal("True", datos("EdicionOK"))
            Assert.Equal("PAGO DE FLETE", DocumentosTests.Valor(bd, "SELECT descripcion FROM pvtMovimientosCajas WHERE tipo = 3 AND codigo = 3"))
            ' Conceptos de Caja from the menu gives no type: the user picks the nature (Entrada first), the title and the
            ' proposed code follow it, the concept is saved with it; the list loads it and Editar opens it from its row.
            frm = bd.Formulario("FrmClasificacionConceptos")
            frm.tipoconcepto = ""
            frm.Tag = New Dictionary(Of String, String) From {{"Nuevo", "True"}, {"Edicion", "False"}, {"Id", ""}, {"Descripcion", ""}}
            frm.Show()
            ' Entrada is preselected and proposes 2.
            Assert.Equal("Concepto de Entrada 2", frm.Text & " " & DocumentosTests.Campo(frm, "TxtCodigo").Text)
            DocumentosTests.Campo(frm, "RbSalida").Checked = True
            ' Switching to Salida changes the title and the code. It proposes 4 because the first
            ' part saved code 3 under type 3, where this concept is stored too.
            Assert.Equal("Concepto de Salida 4", frm.Text & " " & DocumentosTests.Campo(frm, "TxtCodigo").Text)
            DocumentosTests.Campo(frm, "TxtDescripcion").Text = "pago de luz"
            Assert.True(frm.Grabar())
            frm.Close()
            Assert.Equal("PAGO DE LUZ", DocumentosTests.Valor(bd, "SELECT descripcion FROM pvtMovimientosCajas WHERE tipo = 3 AND codigo = 4"))
            Dim lista = bd.Formulario("ayuConceptosCaja")
            ' Textos is emptied so any message FILTRAR raises would show up.
            avisos.Textos.Clear()
            lista.Show()
            lista.FILTRAR()
            Assert.Empty(avisos.Textos)
            ' The list loads every concept: its row count equals the table's count.
            Assert.Equal(DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM pvtMovimientosCajas"), CStr(DocumentosTests.Campo(lista, "dgvAyuda").RowCount))
            Dim editado = ""
            ' Editar opens FrmClasificacionConceptos for the current row; the handler keeps its
            ' description and closes it.
            avisos.Respuestas("FrmClasificacionConceptos") = Sub(f)
                                                                 editado = DocumentosTests.Campo(f, "TxtDescripcion").Text
                                                                 f.Close()
                                                             End Sub
            Dim grilla = DocumentosTests.Campo(lista, "dgvAyuda")
            ' The test expects the last row of the list to be PAGO DE LUZ.
            grilla.CurrentCell = grilla.Rows(grilla.RowCount - 1).Cells("codigo")
            lista.GetType().GetMethod("Editar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista, Nothing)
            Assert.Equal("PAGO DE LUZ", editado)
            lista.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The concept picker with a search that finds nothing. Keys on the empty list do nothing; a
    ''' new search and Enter pick the concept and close the picker.
    ''' </summary>
    <Fact>
    Public Sub ConceptosDeCaja_AyudaSinResultados_BuscaDeNuevoYEligeConEnter()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim ayuda = bd.Formulario("ayuConceptosCaja")
            ayuda.Show()
            ' Picker mode, as FrmMovimientosCaja opens it (Tag 2).
            ayuda.GetType().GetField("tipo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(ayuda, 2)
            Dim grilla = DocumentosTests.Campo(ayuda, "dgvAyuda")
            ' teclear calls the grid's KeyPress handler with the grid as sender.
            Dim teclear = Sub(tecla As Char) ayuda.GetType().GetMethod("dgvAyuda_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ayuda, {grilla, New Windows.Forms.KeyPressEventArgs(tecla)})
            ' retornoInteger is reset to a Long 0, so the 2L read at the end can only come from
            ' the pick.
            bd.Variable("retornoInteger") = 0L
            ' A name no concept has; a key typed over the empty list and Enter on it pick nothing and leave it open.
            DocumentosTests.Campo(ayuda, "TxtbusDescripcion").Text = "ZZZ"
            ayuda.FILTRAR()
            ' Backspace (8) and Enter (13) on an empty grid must not pick a row or close the list.
            teclear(ChrW(8))
            teclear(ChrW(13))
            Assert.True(ayuda.Visible)
            ' Searched again, Enter picks the concept found.
            DocumentosTests.Campo(ayuda, "TxtbusDescripcion").Text = "RETIRO"
            ayuda.FILTRAR()
            ' The first row found for "RETIRO" is made current before Enter.
            grilla.CurrentCell = grilla.Rows(0).Cells("codigo")
            teclear(ChrW(13))
            Assert.False(ayuda.Visible)
            ' Concept 2, RETIRO, is returned through retornoInteger.
            Assert.Equal(2L, bd.Variable("retornoInteger"))
            Assert.Empty(avisos.Textos)
        End Using
    End Sub

    ''' <summary>
    ''' A concept renamed so that it no longer matches the search is dropped when the list reloads,
    ''' with no error.
    ''' </summary>
    <Fact>
    Public Sub ConceptosDeCaja_EdicionQueSaleDelFiltro_ListaRecargadaSinError()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim lista = bd.Formulario("ayuConceptosCaja")
            lista.Show()
            ' "DE" finds APORTE DE CAJA and RETIRO DE EFECTIVO; the lower one renamed leaves one row after the reload.
            DocumentosTests.Campo(lista, "TxtbusDescripcion").Text = "DE"
            lista.FILTRAR()
            Dim grilla = DocumentosTests.Campo(lista, "dgvAyuda")
            Assert.Equal(2, grilla.RowCount)
            avisos.Respuestas("FrmClasificacionConceptos") = Sub(f)
                                                                 DocumentosTests.Campo(f, "TxtDescripcion").Text = "retiro"
                                                                 ' Inside the handler the renamed concept is saved as
                                                                 ' "retiro", which no longer contains "DE".
                                                                 Assert.True(CObj(f).Grabar())
                                                                 f.Close()
                                                             End Sub
            grilla.CurrentCell = grilla.Rows(1).Cells("codigo")
            lista.GetType().GetMethod("Editar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lista, Nothing)
            ' After the reload, only APORTE DE CAJA matches.
            Assert.Equal(1, grilla.RowCount)
        End Using
    End Sub

    ''' <summary>
    ''' A type 6 promotion is refused while its end date is in the past, saved once it lies ahead,
    ''' then read back by its code.
    ''' </summary>
    <Fact>
    Public Sub Promocion_NuevaGrabadaYLeidaPorCodigo_FechasAlRevesRechazada()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmPromociones")
            frm.Show()
            DocumentosTests.Campo(frm, "Cmbtipo").SelectedValue = 6
            DocumentosTests.Campo(frm, "TxtCodBusRango").Text = "PACK3"
            DocumentosTests.Campo(frm, "TxtDescripcion").Text = "lleve 3"
            DocumentosTests.Campo(frm, "TxtCantidad").Text = "3"
            DocumentosTests.Campo(frm, "TxtMonto").Text = "7000"
            DocumentosTests.Campo(frm, "TxtCodbus").Text = "0101002"
            ' An end date of yesterday falls before the start date, so Grabar returns False.
            DocumentosTests.Campo(frm, "DtpFecfin").Value = Date.Today.AddDays(-1)
            Assert.False(frm.Grabar())
            DocumentosTests.Campo(frm, "DtpFecfin").Value = Date.Today.AddDays(30)
            Assert.True(frm.Grabar())
            frm.Close()

            Dim editar = bd.Formulario("FrmPromociones")
            ' CargaExterna(6), nuevo False and the code are all set before Show, so loading reads
            ' the saved promotion.
            editar.CargaExterna(6)
            editar.nuevo = False
            DocumentosTests.Campo(editar, "TxtCodBusRango").Text = "PACK3"
            editar.Show()
            ' The description is stored in upper case.
            Assert.Equal("LLEVE 3", DocumentosTests.Campo(editar, "TxtDescripcion").Text)
            Assert.Equal("7000", DocumentosTests.Campo(editar, "TxtMonto").Text)
            Assert.Equal("0101002", DocumentosTests.Campo(editar, "TxtCodbus").Text)
        End Using
    End Sub

    ''' <summary>
    ''' A voucher is issued with no payment, reopened read-only from the orders grid, then redeemed
    ''' at a desk by its barcode. A second redemption is refused, and a scale voucher still
    ''' uninvoiced stays redeemable.
    ''' </summary>
    <Fact>
    Public Sub Vale_EmitidoSinPagoYRescatadoEnCajaPorSuCodigoDeBarras()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim spool = Impresora(bd)
            Dim vale = Abrir(bd)
            ' With NotaVenta set, Pagar saves an order and a voucher rather than a receipt.
            vale.NotaVenta = True
            ' Two 0101002 with the demo promotion VERANO (10 %), kept when the voucher is charged.
            Assert.True(vale.AgregaLinea("0101002", 2D, 0D, ""))
            vale.Pagar()
            ' The voucher's number is the order number the queries below use.
            Dim numero = DocumentosTests.Campo(vale, "txtNuminv").Text
            Dim codigo = DocumentosTests.Valor(bd, "SELECT codigobarras FROM PvtVales WHERE np = " & numero)
            ' The barcode has 13 digits and starts with 990.
            Assert.Matches("^990\d{10}$", codigo)
            Assert.Contains(codigo, IO.File.ReadAllText(spool))
            ' The order is saved with estado 0, price 5355 and origen 2, and no receipt 3003
            ' exists yet.
            Assert.Equal("0|5355|2", DocumentosTests.Valor(bd, "SELECT CAST(estado AS varchar) + '|' + CAST(CAST(precio AS int) AS varchar) + '|' + CAST(origen AS varchar) FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = " & numero))
            Assert.Equal("0", DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10 AND numinv = 3003"))
            ' Opened again from the orders grid as FrmMenuPrincipal.AbrirDocumentos abrirBoleta does: its lines, not to be issued again.
            Dim abierto = bd.Formulario("FrmIngresoBoleta")
            abierto.NotaVenta = True
            ' Tag carries the values the grid passes to open the order.
            abierto.Tag = New String() {"2", "2", numero, "True"}
            abierto.Show()
            Assert.Equal("5355", DocumentosTests.Campo(abierto, "TxtTotal").Text)
            ' An opened order cannot be paid again.
            Assert.False(DocumentosTests.Campo(abierto, "BtnPagar").Enabled)

            Dim caja = Abrir(bd)
            ' RescatarVale loads the voucher's lines into a fresh desk, with the same total.
            Assert.True(caja.RescatarVale(codigo))
            Assert.Equal("5355", DocumentosTests.Campo(caja, "TxtTotal").Text)
            caja.Pagar()
            Assert.Equal("5355", DocumentosTests.Valor(bd, "SELECT CAST(CAST(total AS int) AS varchar) FROM venEncabezado WHERE grudoc = 10 AND codsii = 39 AND numinv = 3003"))
            ' Paying the redeemed voucher issues receipt 3003 for 5355 and marks the order estado
            ' 1.
            Assert.Equal("1", DocumentosTests.Valor(bd, "SELECT estado FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = " & numero))
            ' The voucher is refused both through RescatarVale and when scanned, with the
            ' cashier's message.
            Assert.False(caja.RescatarVale(codigo))
            Leer(caja, codigo)
            Assert.Contains("Ya fue emitido", CStr(DocumentosTests.Campo(caja, "LblMensaje").Text))
            ' A scale's voucher is saved with estado 1 but no document invoiced it yet: it is still pending.
            bd.Ejecutar("UPDATE cotNotaPedido SET estado = 1 WHERE coddoc = 2 AND numdoc = 201")
            Assert.True(caja.RescatarVale("2000000070011"))
        End Using
    End Sub

    ''' <summary>
    ''' A scale voucher whose second line repeats the item number makes GuardarNP fail without
    ''' leaving an order behind.
    ''' </summary>
    <Fact>
    Public Sub ValeDeBalanza_LineaQueNoSeGraba_NoDejaNotaDeVenta()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' PLU 42 of the scales is the demo article 0101002; the fields as BackgroundWorker1_DoWork sets them.
            bd.Ejecutar("UPDATE InvArticulos SET codalt = '42' WHERE codbus = '0101002'")
            Dim frm = bd.Formulario("FrmRescateVales")
            ' fijar sets a non-public field by name; an unknown name throws, because GetField
            ' returns Nothing.
            Dim fijar = Sub(campo As String, valor As Object) frm.GetType().GetField(campo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, valor)
            Dim parametros = bd.Nuevo("ParametrosVen")
            parametros.Leer()
            fijar("parametrosver", parametros)
            fijar("Pedidos", bd.Nuevo("ClsPedido"))
            fijar("unarticulo", bd.Nuevo("Articulos"))
            fijar("unImpAdi", bd.Nuevo("ClsImpuestos"))
            ' The local, warehouse, business unit and scale are all set to "1".
            For Each campo In {"mi_Local", "mi_bodega", "UniNeg", "idbalanza"}
                fijar(campo, "1")
            Next
            ' Voucher 42 whose two lines carry the same item number: the second line is not saved.
            Dim linea = "<Producto><NroItem>1</NroItem><CodigoPLU>42</CodigoPLU><Eliminado>0</Eliminado><Cantidad>1</Cantidad><Peso>0</Peso><PrecioPorKilo>2990</PrecioPorKilo><PrecioVenta>2990</PrecioVenta></Producto>"
            Dim vale As New DataSet
            ' The XML becomes a DataSet with a DetalleVale table and a Producto table holding the
            ' same line twice. FechayHora is today as ddMMyy followed by 0900.
            vale.ReadXml(New IO.StringReader("<Vales><DetalleVale><NroVale>42</NroVale><CodigoVendedor>1</CodigoVendedor><FechayHora>" & Date.Today.ToString("ddMMyy") & "0900</FechayHora></DetalleVale>" & linea & linea & "</Vales>"))
            Dim pedidos = DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM cotNotaPedido")
            Assert.False(frm.GetType().GetMethod("GuardarNP", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {vale, "010042.xml"}))
            ' The order count is unchanged, so the failed voucher left no order row.
            Assert.Equal(pedidos, DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM cotNotaPedido"))
        End Using
    End Sub

    ''' <summary>
    ''' The self-service kiosk reads the order 201 voucher, pays it by card and issues receipt 3003;
    ''' the same voucher read again ends on the error view.
    ''' </summary>
    <Fact>
    Public Sub AutoServicio_ValeLeidoPagadoConTarjeta_BoletaEmitida()
        ' The kiosk moves between its views on pool threads; the screens of earlier tests may still hold the pool's first ones.
        Threading.ThreadPool.SetMinThreads(64, 64)
        Using bd As New BaseDemo(), terminal As New TerminalTbk(), avisos As New Dialogos()
            Dim spool = Impresora(bd)
            bd.Variable("dirini") = terminal.ConfigIni
            Dim frm = bd.Formulario("FrmIngresoAutoServicio")
            EmpresaDte(frm)
            frm.Show()
            ' The kiosk is the single Form hosted inside FrmIngresoAutoServicio.
            Dim kiosko As Object = CType(frm, Windows.Forms.Form).Controls.OfType(Of Windows.Forms.Form)().Single()
            Dim vista = Function(id As Integer) kiosko.Vistas(id)
            ' activa waits up to 30 seconds for view id to exist and report VistaActiva, pumping
            ' messages while it waits.
            Dim activa = Function(id As Integer) Esperar(Function() kiosko.Vistas IsNot Nothing AndAlso kiosko.Vistas.ContainsKey(id) AndAlso CBool(kiosko.Vistas(id).Propiedades.VistaActiva))
            Dim invocar = Sub(control As Object, metodo As String, args As Object())
                              control.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, args)
                          End Sub
            Assert.True(activa(1))
            invocar(vista(1), "PrixusRoundedButton1_Click", {Nothing, EventArgs.Empty})
            Assert.True(activa(2))
            ' The voucher of the demo order 201 read by the scanner: 990, the order in 9 digits, its check digit; then Enter.
            Dim escanear = Sub()
                               For Each tecla In "9900000002015"
                                   ' Each digit becomes its key code: Keys.D0 plus the digit's
                                   ' offset from "0".
                                   invocar(vista(2), "TextBox1_KeyDown", {Nothing, New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.D0 + (AscW(tecla) - 48))})
                               Next
                               invocar(vista(2), "TextBox1_KeyDown", {Nothing, New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.Enter)})
                           End Sub
            escanear()
            Assert.True(activa(3))
            ' Order 201 totals $59.500 on the summary view.
            Assert.Equal("$59.500", vista(3).Controls.Find("lblTotal", True)(0).Text)
            invocar(vista(3), "btnPagar_Click", {Nothing, EventArgs.Empty})
            Assert.True(activa(5))
            ' The card payment covers 59500 with tipopago 2, and the order becomes estado 1.
            Assert.Equal("59500|2", DocumentosTests.Valor(bd, "SELECT CAST(CAST(montopago AS int) AS varchar) + '|' + CAST(tipopago AS varchar) FROM pvtPagos WHERE tipdoc = 39 AND numdoc = 3003"))
            Assert.Equal("1", DocumentosTests.Valor(bd, "SELECT estado FROM cotNotaPedido WHERE coddoc = 2 AND numdoc = 201"))
            ' The terminal charged the voucher's total, and its voucher follows the receipt.
            Assert.Contains("MONTO $59500", IO.File.ReadAllText(spool))

            ' The same voucher again: refused as issued before any payment.
            invocar(vista(5), "PrixusRoundedButton1_Click", {Nothing, EventArgs.Empty})
            ' The final view's button returns to view 1 for the next customer.
            Assert.True(activa(1))
            invocar(vista(1), "PrixusRoundedButton1_Click", {Nothing, EventArgs.Empty})
            Assert.True(activa(2))
            escanear()
            ' View 6 holds the error for a voucher that has already been issued.
            Assert.True(activa(6))
            Assert.Contains("Ya fue emitido", CStr(vista(6).DatosEntrada.Mensaje))
            frm.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The card payment view, built with an empty port name, ends with errors and the not-approved
    ''' message.
    ''' </summary>
    <Fact>
    Public Sub AutoServicio_TerminalSinPuerto_PagoTerminaConErrores()
        Using bd As New BaseDemo()
            Dim apariencia = bd.Formulario("AutoServicioVistaApariencia")
            ' The view type is loaded by name from the program's assembly, which holds the
            ' appearance form.
            Dim tipo = apariencia.GetType().Assembly.GetType("Sistema_de_Ventas.paAutoServicioTransbank")
            ' The payment view on a terminal with no port name: creating the terminal throws.
            Dim vista = Activator.CreateInstance(tipo, {apariencia, "", "777", [Enum].ToObject(tipo.GetConstructors()(0).GetParameters()(3).ParameterType, 0), 1000})
            ' Both steps are awaited in order, so TerminarProceso sees the state
            ' ProcesarDatosEntrada left.
            For Each metodo In {"ProcesarDatosEntrada", "TerminarProceso"}
                CType(tipo.GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(vista, Nothing), Task).Wait()
            Next
            Assert.Equal("TERMINO_CON_ERRORES", vista.Propiedades.Estado.ToString())
            Assert.Contains("Operación NO APROBADA.", CType(vista.Propiedades.Errores, List(Of String)))
        End Using
    End Sub

    ''' <summary>Pumps the message loop until the condition holds (True) or 30 seconds pass (False).</summary>
    Private Shared Function Esperar(ByVal condicion As Func(Of Boolean)) As Boolean
        ' The limit is fixed once, so slow conditions do not stretch the wait.
        Dim limite = Date.Now.AddSeconds(30)
        While Not condicion() AndAlso Date.Now < limite
            ' DoEvents lets the form handle queued messages; the 20 ms sleep keeps the loop from
            ' spinning.
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        ' The condition is checked once more, so a condition that turns true at the limit still
        ' counts.
        Return condicion()
    End Function

    ''' <summary>
    ''' Only a credit note of the given client is selected when its folio is typed; another client's
    ''' folio leaves nothing selected.
    ''' </summary>
    <Fact>
    Public Sub NotaCredito_FolioDeOtroCliente_NoSeleccionadaYLaDelClienteSi()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' Credit note 7001 of DISTRIBUIDORA SUR and 7002 of FERRETERIA LOS ANDES; the procedure lists a client's own.
            bd.Ejecutar("INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, fecdoc, rutcte, total) VALUES (10, 3, 61, 7001, GETDATE(), 96555444, 11900)")
            bd.Ejecutar("INSERT INTO venEncabezado (grudoc, coddoc, codsii, numinv, fecdoc, rutcte, total) VALUES (10, 3, 61, 7002, GETDATE(), 77111222, 5950)")
            ' The test creates the procedure the form calls, listing credit notes (codsii 61) by
            ' client.
            bd.Ejecutar("CREATE PROCEDURE sp_pvtBuscarNCDisponibles @rut int AS SELECT numinv, fecdoc, total FROM venEncabezado WHERE codsii = 61 AND rutcte = @rut")
            Dim frm = bd.Formulario("AyuNotasCredito")
            ' RutCliente is set before Show, so the search is limited to that client.
            frm.RutCliente = 77111222L
            frm.Show()
            For Each folio In {7001, 7002}
                ' The folio typed in the filter box, then Enter.
                DocumentosTests.Campo(frm, "txtFolioFiltro").Value = folio
                frm.GetType().GetMethod("txtFolioFiltro_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.Enter)})
                ' Only 7002 sets NCSeleccionada, and NCNumDoc keeps that folio.
                Assert.Equal(folio = 7002, CBool(frm.NCSeleccionada))
            Next
            Assert.Equal(7002L, CLng(frm.NCNumDoc))
        End Using
    End Sub

    ''' <summary>A code typed or read by the scanner into the cash desk's code box, then Enter.</summary>
    Private Shared Sub Leer(ByVal frm As Object, ByVal codigo As String)
        ' The text goes into TxtCodigo before Enter, because the handler reads the box.
        DocumentosTests.Campo(frm, "TxtCodigo").Text = codigo
        ' The non-public KeyDown handler is called with Enter and no sender.
        frm.GetType().GetMethod("TxtCodigo_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.Enter)})
    End Sub

    ''' <summary>The receipt printer as the spool file of the printing stand-in, in a folder of the test's own.</summary>
    Friend Shared Function Impresora(ByVal bd As BaseDemo) As String
        ' A new GUID folder per call keeps tests from reading each other's spool files.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "spool-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ' The variable is process-wide, so the last call decides where printing goes.
        Environment.SetEnvironmentVariable("PRINTER_SPOOL_DIR", carpeta)
        ' imp_bol_elec names the receipt printer, which gives the BOLETAS.prn file name.
        bd.Variable("imp_bol_elec") = "BOLETAS"
        Return IO.Path.Combine(carpeta, "BOLETAS.prn")
    End Function

    ''' <summary>The cash desk on the terminal of its config.ini: two 0101002 paid by card (payment form 2).</summary>
    Private Shared Function VentaConTarjeta(ByVal bd As BaseDemo, ByVal terminal As TerminalTbk) As Object
        ' The spool and dirini are set before Abrir so the desk prints and finds the terminal on
        ' this test's paths.
        Impresora(bd)
        bd.Variable("dirini") = terminal.ConfigIni
        Dim caja = Abrir(bd)
        caja.AgregaLinea("0101002", 2D, 0D, "")
        ' Payment form 2 sends Pagar through the terminal.
        DocumentosTests.Campo(caja, "CmbFormaPago").SelectedValue = 2
        caja.Pagar()
        Return caja
    End Function

    ''' <summary>
    ''' Opens the desk with the demo company loaded for DTE issuing.
    ''' </summary>
    Private Shared Function Abrir(ByVal bd As BaseDemo) As Object
        Dim frm = bd.Formulario("FrmIngresoBoleta")
        EmpresaDte(frm)
        frm.Show()
        Return frm
    End Function

    ''' <summary>The demo company as the DTE path of the program that holds form reads it.</summary>
    Friend Shared Sub EmpresaDte(ByVal form As Object)
        ' Actualizar is a shared method on a type of the program's assembly, called through
        ' reflection with the demo company's RUT before Show.
        form.GetType().Assembly.GetType("Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa").GetMethod("Actualizar").Invoke(Nothing, {"76123456"})
    End Sub

End Class

''' <summary>
''' The Transbank terminal stand-in (stubs/TbkTerminal), or the integrated one, on one end of a pseudo-terminal pair, and a
''' config.ini that points the program's [PUNTO VENTA] PUERTOTBK (PUERTOGETNET) at the other; the program's serial
''' events as its start registers them.
''' </summary>
Public NotInheritable Class TerminalTbk
    Implements IDisposable

    ''' <summary>
    ''' Each instance gets its own folder, which holds both pseudo-terminal links and the
    ''' config.ini.
    ''' </summary>
    Private ReadOnly carpeta As String = Path.Combine(Path.GetTempPath(), "tbk-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly socat, terminal As Process
    ''' <summary>
    ''' Field initializers run in declaration order, so carpeta is set before ConfigIni is built
    ''' from it.
    ''' </summary>
    Public ReadOnly ConfigIni As String = Path.Combine(carpeta, "config.ini")

    ''' <param name="equipo">The stand-in (stubs/equipo), the integrated one with its key PUERTOGETNET.</param>
    ''' <param name="pausa">The stand-in's TBK_PAUSA: its long replies in two halves that many milliseconds apart.</param>
    Public Sub New(Optional ByVal equipo As String = "TbkTerminal", Optional ByVal clave As String = "PUERTOTBK", Optional ByVal pausa As Integer = 0)
        Directory.CreateDirectory(carpeta)
        ' socat links two raw pseudo-terminals: "pos" is the program's end and "equipo" is the
        ' terminal's end.
        socat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & carpeta & "/pos pty,raw,echo=0,link=" & carpeta & "/equipo") With {.UseShellExecute = False})
        Dim limite = Date.Now.AddSeconds(10)
        ' The wait lasts up to 10 seconds for both links to appear; it does not fail when the
        ' limit passes.
        While Not (File.Exists(carpeta & "/pos") AndAlso File.Exists(carpeta & "/equipo")) AndAlso Date.Now < limite
            Threading.Thread.Sleep(50)
        End While
        Dim raiz = BaseDemo.Raiz()
        ' mono runs the chosen stub's built exe on the "equipo" end.
        Dim inicio As New ProcessStartInfo("mono", """" & Path.Combine(raiz, "stubs", equipo, "bin", "Debug", equipo & ".exe") & """ " & carpeta & "/equipo") With {
                                 .UseShellExecute = False, .RedirectStandardOutput = True}
        inicio.EnvironmentVariables("TBK_PAUSA") = CStr(pausa)
        terminal = Process.Start(inicio)
        ' Reading one line blocks until the stub prints its first output, so the program does not
        ' open the port before the stub is listening.
        terminal.StandardOutput.ReadLine()
        ' The file holds one section and one key set to the "pos" link.
        File.WriteAllText(ConfigIni, "[PUNTO VENTA]" & vbLf & clave & "=" & carpeta & "/pos" & vbLf)
        ' Registering MonoSerialEvents gives the program's serial port its events, as its own
        ' start does.
        Reflection.Assembly.LoadFrom(Path.Combine(raiz, "020_SistemadeVentas", "src", "bin", "Debug", "MonoSerialEvents.dll")) _
            .GetType("MonoSerialEvents.SerialEvents").GetMethod("Register").Invoke(Nothing, Nothing)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Both processes are killed, and socat is awaited before the folder holding its links is
        ' deleted.
        terminal.Kill()
        socat.Kill()
        socat.WaitForExit()
        Directory.Delete(carpeta, True)
    End Sub
End Class
