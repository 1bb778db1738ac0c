''' <summary>
''' The other sales-document screens (guide invoicing, receipts register, ledger file, payments ...) driven
''' through their own members on the seeded demo database (BaseDemo, GrillasPuntoVentaTests.vb).
''' </summary>
Public Class DocumentosVariosTests

    <Fact>
    Public Sub FacturarGuias_DosGuiasEnUnaFactura_GuiasMarcadasYReferenciadas()
        ' Both objects are disposed at the end of the test, and avisos.Textos is joined with " | "
        ' as the failure text of the positive asserts, so a failed save reports the messages the
        ' screens raised.
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' A second pending guide of client 96555444 beside the demo's 2002, made as BtnGuias makes it.
            Dim guia = bd.Formulario("FrmDocumentos")
            ' The first Tag element picks the document group the form opens on; this test uses "2"
            ' for a guide, and the export test below uses the same four-element shape with "1".
            guia.Tag = New String() {"2", Nothing, Nothing, Nothing}
            guia.Show()
            ' NuevoDocumento runs before any field is typed, so the RUT, article and number land
            ' on a fresh document.
            guia.NuevoDocumento()
            DocumentosTests.Campo(guia, "txtRutcte").Text = "96555444"
            guia.Consulta_Cte(False)
            ' Three units of article 0101001 are the hammers that the net total check below
            ' counts.
            guia.AgregarArticulo("0101001", 3D)
            ' Number 2004 is chosen so that the guide query further down can find both guides with
            ' IN (2002, 2004).
            DocumentosTests.Campo(guia, "txtNuminv").Text = "2004"
            Assert.True(guia.Grabar())
            guia.Close()

            ' This screen lists a client's pending guides and turns the marked ones into one
            ' invoice.
            Dim frm = bd.Formulario("FrmFacturarGuiasDespacho")
            frm.Show()
            DocumentosTests.Campo(frm, "TxtRutcte").Text = "96555444"
            ' CargarGuias reads the client from TxtRutcte, so the RUT must be set before this
            ' call.
            frm.CargarGuias()
            ' The grid is bound to a DataTable, and its "Sel" column is what marks a guide for
            ' invoicing, so ticking rows here is the same as ticking them on screen.
            Dim guias As Data.DataTable = DocumentosTests.Campo(frm, "DgvGuias").DataSource
            ' There are two rows: demo guide 2002 and the guide 2004 saved above.
            Assert.Equal(2, guias.Rows.Count)
            For Each fila As Data.DataRow In guias.Rows
                fila("Sel") = True
            Next
            ' The later queries look for coddoc = 1 and numinv = 1005, so the first argument is
            ' the invoice's document code and the second is its number.
            Assert.True(frm.Facturar(1, "1005"), String.Join(" | ", avisos.Textos))

            ' After invoicing, the grid reloads with no pending guides. The total checked next is
            ' 50000 net plus 19% tax (9500), which gives 59500.
            Assert.Equal(0, CType(DocumentosTests.Campo(frm, "DgvGuias").DataSource, Data.DataTable).Rows.Count)
            ' 8 screwdrivers of 2002 and 3 hammers of 2004: 50000 net.
            Assert.Equal("59500", DocumentosTests.Valor(bd, "SELECT CAST(total AS int) FROM venEncabezado WHERE grudoc = 10 AND coddoc = 1 AND numinv = 1005"))
            ' Each invoiced guide (group 50) is marked with tip_con = 1 and doc_con = 1005, so the
            ' count is 2 only if both were marked.
            Assert.Equal("2", DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 50 AND numinv IN (2002, 2004) AND tip_con = 1 AND doc_con = 1005"))
            ' The invoice (SII code 33) gets one reference per guide (SII code 52), which makes
            ' two rows for two guides.
            Assert.Equal("2", DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM venReferencias WHERE codsii = 33 AND numinv = 1005 AND codsiiref = 52"))
        End Using
    End Sub

    <Fact>
    Public Sub DoctosPendientes_BuscarUnNumero_SoloSuDocumento()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' Two pending documents as the look-up's procedure lists them.
            bd.Ejecutar("CREATE PROCEDURE sp_venEncabezado_nocte @grupodoc int, @codigodoc int AS SELECT 501 AS numinv, GETDATE() AS fecdoc, 1 AS codbod, 2 AS boddes, 'TRASPASO' AS glosa UNION ALL SELECT 502, GETDATE(), 1, 2, 'AJUSTE'")
            ' The globals carry the same names as the procedure's parameters and are set before
            ' the form is made and shown.
            bd.Variable("grupodoc") = "50" : bd.Variable("codigodoc") = "1"
            Dim frm = bd.Formulario("AyuDoctosNOcte")
            frm.Show()
            Dim grilla As Windows.Forms.DataGridView = DocumentosTests.Campo(frm, "dgvAyuda")
            Assert.Equal(2, grilla.Rows.Count)
            ' "5" typed on the number column opens the search with it; "502" then Enter.
            grilla.CurrentCell = grilla.Rows(0).Cells("numinv")
            ' The private grid handler is called through reflection with a Nothing sender; the "5"
            ' opens the search box.
            frm.GetType().GetMethod("dgvAyuda_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, New Windows.Forms.KeyPressEventArgs("5"c)})
            DocumentosTests.Campo(frm, "txtBuscar").Text = "502"
            ' ChrW(Keys.Enter) is character 13, the Enter key press that runs the search on the
            ' text 502.
            frm.GetType().GetMethod("txtBuscar_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, New Windows.Forms.KeyPressEventArgs(ChrW(Windows.Forms.Keys.Enter))})
            ' Only row 502 is left, so the filter matched the whole number and did not keep 501.
            Assert.Equal({"502"}, grilla.Rows.Cast(Of Windows.Forms.DataGridViewRow)().Select(Function(f) f.Cells("numinv").Value.ToString()).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub FacturarGuias_SinGuiaElegida_NoGraba()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmFacturarGuiasDespacho")
            frm.Show()
            DocumentosTests.Campo(frm, "TxtRutcte").Text = "96555444"
            frm.CargarGuias()
            ' No row has "Sel" ticked, so Facturar refuses and returns False.
            Assert.False(frm.Facturar(1, "1005"))
            ' The refusal shows exactly one message, and the check below confirms that no invoice
            ' 1005 was written.
            Assert.Single(avisos.Textos)
            Assert.Equal("0", DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10 AND numinv = 1005"))
        End Using
    End Sub

    <Fact>
    Public Sub RegistroBoletas_Folios100a120_GrabadosLeidosYSinSolaparOtroRango()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmRegistroBoletas")
            frm.Show()
            ' Value 7 is the receipt document code, which the later queries use as coddoc = 7.
            DocumentosTests.Campo(frm, "CmbCoddoc").SelectedValue = 7
            DocumentosTests.Campo(frm, "TxtNumIni").Value = 100
            DocumentosTests.Campo(frm, "TxtNumFin").Value = 120
            ' The entered total is gross: 119000 splits into 100000 net plus 19000 tax (100000 ×
            ' 0.19), as the next check reads back.
            DocumentosTests.Campo(frm, "TxtTotal").Value = 119000
            Assert.True(frm.Grabar(), String.Join(" | ", avisos.Textos))
            ' The whole range is stored as one header row keyed by its first folio 100, with the
            ' last folio in numinvfin.
            Assert.Equal("120|100000|19000", DocumentosTests.Valor(bd, "SELECT CAST(numinvfin AS varchar) + '|' + CAST(CAST(neto AS int) AS varchar) + '|' + CAST(CAST(iva AS int) AS varchar) FROM venEncabezado WHERE grudoc = 10 AND coddoc = 7 AND numinv = 100"))
            ' The next receipt of that type is proposed after the range.
            bd.Variable("grupodoc") = "10"
            Dim numero = bd.Formulario("FrmNumeroDocto")
            numero.Show()
            ' The proposal is 121, one past the range's last folio 120, not 101.
            Assert.Equal("121", DocumentosTests.Campo(numero, "TxtNumDocto").Text)
            numero.Close()

            ' Folios 110-130 overlap the saved range: refused.
            DocumentosTests.Campo(frm, "TxtNumIni").Value = 110
            ' The range 110–130 overlaps the saved 100–120 at folios 110 to 120.
            DocumentosTests.Campo(frm, "TxtNumFin").Value = 130
            ' Grabar returns False, and the single message is the overlap refusal.
            Assert.False(frm.Grabar())
            Assert.Single(avisos.Textos)
            frm.Close()

            ' As FrmMenuPrincipal.AbrirVentanasFiltrosFecha opens a row of the receipts grid: the range by its first folio.
            Dim abierto = bd.Formulario("FrmRegistroBoletas")
            ' The Tag holds the code, first folio and last folio; the form reloads the saved range
            ' from these values.
            abierto.Tag = New String() {"7", "100", "120"}
            abierto.Show()
            Assert.Equal(120, DocumentosTests.Campo(abierto, "TxtNumFin").Value)
            Assert.Equal(119000, DocumentosTests.Campo(abierto, "TxtTotal").Value)
            ' After Eliminar, no group 10 row with code 7 remains, so deleting by the first folio
            ' removed the whole range.
            Assert.True(abierto.Eliminar())
            Assert.Equal("0", DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10 AND coddoc = 7"))
        End Using
    End Sub

    <Fact>
    Public Sub LibroVentasElectronico_ArchivoDelMes_UnaLineaPorDocumentoYElResumen()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmLibroVentasElectronico")
            frm.Show()
            ' Generar writes the month's ledger file that is read below.
            frm.Generar()

            ' In the demo's ledger folder (VenParametros.directorio3) beside the program.
            Dim archivo = IO.Path.Combine("LibroVentas", "LVENTA" & Date.Today.ToString("MM") & Date.Today.Year & ".TXT")
            Dim lineas = IO.File.ReadAllLines(archivo)
            ' The file is deleted as soon as it is read, so later runs start without it.
            IO.File.Delete(archivo)
            ' A line per document of the month, then the header, then the totals by type (three invoices).
            Dim detalle = lineas.TakeWhile(Function(l) l <> "~").ToList()
            Assert.Equal(DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10"), CStr(detalle.Count))
            ' Invoice 1001 has a line with its total written as 0119000, zero-padded to seven
            ' digits.
            Assert.Contains(detalle, Function(l) l.StartsWith("33|1001|") AndAlso l.Contains("|0119000"))
            ' The summary for type 33 has count 3, net 145000, tax 27550 (145000 × 0.19) and total
            ' 172550 (145000 + 27550).
            Assert.Contains(lineas, Function(l) l.StartsWith("33|3||0|145000|27550||172550|"))
        End Using
    End Sub

    <Fact>
    Public Sub Depositos_ConsultaDeDocumentosFallida_DevuelveMenosUno()
        Using bd As New BaseDemo()
            ' The class is built outside any form, so the test sets the StrCon global itself.
            bd.Variable("StrCon") = bd.StrCon
            Dim deposito = bd.Nuevo("ClsDepositos")
            Dim cantidad As Integer = 0
            EstacionamientoTests.Contestando(Sub() cantidad = deposito.Doctos_Deposito())
            ' Doctos_Deposito returns -1 when its document query fails, instead of a count.
            Assert.Equal(-1, cantidad)
        End Using
    End Sub

    <Fact>
    Public Sub Cancelaciones_PagoDeLaMitad_SaldoBajaYUnPagoMayorLoDejaNegativo()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' As the payments grid opens it on exempt invoice 501 (total 50000, balance 20000).
            Dim frm = bd.Formulario("FrmCancelaciones")
            ' These globals name the document being paid: number 501, code 34 and the client's RUT
            ' with its check digit.
            bd.Variable("numerodoc") = "501"
            bd.Variable("codigodoc") = "34"
            bd.Variable("rut") = 96555444
            bd.Variable("dvrut") = "0"
            ' saldoDocumento is set before Show, and the amount box then starts at that balance,
            ' as the next assert shows.
            frm.saldoDocumento = 20000D
            frm.Show()
            Assert.Equal(20000.0, DocumentosTests.Campo(frm, "TxtMonto").Value)
            DocumentosTests.Campo(frm, "TxtMonto").Value = 10000.0
            ' The save is refused while TxtCodpag is still empty, and it goes through once a
            ' payment code is given.
            Assert.False(frm.Grabar())
            DocumentosTests.Campo(frm, "TxtCodpag").Text = "1"
            Assert.True(frm.Grabar(), String.Join(" | ", avisos.Textos))
            ' The balance goes from 20000 to 10000, since 20000 − 10000 = 10000.
            Assert.Equal("10000", DocumentosTests.Valor(bd, "SELECT CAST(saldodocumento AS int) FROM venEncabezado WHERE codsii = 34 AND numinv = 501"))

            DocumentosTests.Campo(frm, "TxtMonto").Value = 15000.0
            ' A payment larger than the balance is still accepted, and 10000 − 15000 leaves a
            ' balance of −5000.
            Assert.True(frm.Grabar())
            Assert.Equal("-5000", DocumentosTests.Valor(bd, "SELECT CAST(saldodocumento AS int) FROM venEncabezado WHERE codsii = 34 AND numinv = 501"))
            ' Both payments are stored: 10000 + 15000 = 25000 over 2 rows.
            Assert.Equal("25000|2", DocumentosTests.Valor(bd, "SELECT CAST(CAST(SUM(monto) AS int) AS varchar) + '|' + CAST(COUNT(*) AS varchar) FROM pagodocumentos WHERE ndcto = 501 AND tipondcto = 34 AND rut = 96555444"))
        End Using
    End Sub

    <Fact>
    Public Sub Cancelaciones_PagoConAnticipoDepositado_GuardaElFolioDelDeposito()
        Using bd As New BaseDemo()
            bd.Variable("StrCon") = bd.StrCon
            ' The test creates the anticipos table with the columns the payment method writes.
            bd.Ejecutar("CREATE TABLE anticipos (id_anticipo int, bancodep int, numerodep varchar(50), fechadep datetime, cdeposito varchar(1), foliodep int)")
            ' Row 5 starts with foliodep 0, so the change to 7 is visible.
            bd.Ejecutar("INSERT INTO anticipos (id_anticipo, foliodep) VALUES (5, 0)")
            Dim pago = bd.Nuevo("Clscancelaciones")
            ' id_excedente 5 matches id_anticipo 5, and the folio is given as the string "7".
            pago.id_excedente = 5 : pago.bancodep = 1 : pago.numerodep = "880" : pago.fechadep = Today : pago.cdeposito = "n" : pago.foliodep = "7"
            EstacionamientoTests.Contestando(Sub() pago.pago_con_anticipo())
            Assert.Equal("7", DocumentosTests.Valor(bd, "SELECT foliodep FROM anticipos WHERE id_anticipo = 5"))
        End Using
    End Sub

    <Fact>
    Public Sub Centralizacion_DelDia_ComprobanteCuadradoYDescentralizarloDesmarca()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' The ribbon opens the default instances, whose dates the marking procedures read.
            Dim frm = Predeterminado(bd, "FrmCentralizacion")
            frm.Show()
            ' 7 is the voucher number, and every group 10 document is then marked with comprobante
            ' 7.
            Assert.True(frm.Centralizar(7), String.Join(" | ", avisos.Textos))
            Assert.Equal("0", DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10 AND comprobante <> 7"))
            ' One balanced voucher of type 3: debits equal credits.
            Assert.Equal("3|0", DocumentosTests.Valor(bd, "SELECT CAST(MIN(tipo) AS varchar) + '|' + CAST(CAST(SUM(debe) - SUM(haber) AS int) AS varchar) FROM conComprobantes WHERE numero = 7 AND sistema = 'VEN' HAVING COUNT(*) > 0"))
            ' Nothing left to centralize in the period.
            Assert.False(frm.Centralizar(8))

            Dim des = Predeterminado(bd, "FrmDescentralizacion")
            des.Show()
            ' The voucher number to undo is 7; undoing it empties conComprobantes and resets every
            ' comprobante to 0.
            DocumentosTests.Campo(des, "TxtNumero").Value = 7
            Assert.True(des.Descentralizar())
            Assert.Equal("0", DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM conComprobantes"))
            Assert.Equal("0", DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10 AND comprobante <> 0"))
        End Using
    End Sub

    <Fact>
    Public Sub CentralizacionCaja_PagosDelDiaAUnComprobanteUnaVez()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' This payment of 10000 dated today on document 501 (code 34) is the one movement to
            ' post.
            bd.Ejecutar("INSERT INTO pagodocumentos (id, ndcto, fpago, monto, fecha, rut, tippag, tipondcto, fechamov) VALUES (1, 501, 1, 10000, GETDATE(), 96555444, 1, 34, GETDATE())")
            ' As BtnContabilizarCaja calls the default instance: check the module, then post the payments.
            Dim frm = Predeterminado(bd, "FrmCentralizacionPrixus")
            ' The first call, with True and an empty string, is the module check; the second call
            ' posts the payments.
            Assert.Equal(1, frm.Centralizar(True, ""))
            Assert.Equal(1, frm.Centralizar(False, "VENPAGOS"))
            Assert.Equal("1101001|10000|1104001|10000", DocumentosTests.Valor(bd, "SELECT CAST(d.cuenta AS varchar) + '|' + CAST(CAST(d.debe AS int) AS varchar) + '|' + CAST(h.cuenta AS varchar) + '|' + CAST(CAST(h.haber AS int) AS varchar) " &
                "FROM conComprobantes d INNER JOIN conComprobantes h ON h.numero = d.numero AND h.linea = 2 WHERE d.linea = 1 AND d.sistema = 'VEN'"))
            ' The payment is flagged with c = 's' and keeps voucher 1 in comprocontable.
            Assert.Equal("s|1", DocumentosTests.Valor(bd, "SELECT c + '|' + CAST(comprocontable AS varchar) FROM pagodocumentos WHERE id = 1"))
            ' The flagged payment is not picked up again, so a second run posts nothing and
            ' returns 0.
            Assert.Equal(0, frm.Centralizar(False, "VENPAGOS"))
        End Using
    End Sub

    <Fact>
    Public Sub ComprobanteCaja_MontoConComaDecimal_SeGrabaCompleto()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' 1500.5 as CStr gives it under es-CL, "1500,5".
            bd.Variable("StrCon") = bd.StrCon
            Dim compro = bd.Nuevo("ClsComprobante")
            compro.tipo = "3" : compro.clasificacion = "0" : compro.numero = "9" : compro.fecha = Today.ToString("dd-MM-yyyy")
            ' Every field is a string; under es-CL, CStr(1500.5D) gives "1500,5".
            compro.glosa = "CAJA" : compro.linea = "1" : compro.cuenta = "1101001" : compro.debe = CStr(1500.5D) : compro.haber = "0"
            compro.glosa_linea = "PAGO" : compro.ctacte = "96555444" : compro.vencimiento = "" : compro.sistema = "VEN"
            Assert.True(compro.GrabarComprobanteCaja(), String.Join(" | ", avisos.Textos))
            ' debe × 10 equals 15005, so the decimal part survived; a lost comma would show as
            ' 15000 or as 150050.
            Assert.Equal("15005|0", DocumentosTests.Valor(bd, "SELECT CAST(CAST(debe * 10 AS int) AS varchar) + '|' + CAST(CAST(haber AS int) AS varchar) FROM conComprobantes WHERE numero = 9"))
        End Using
    End Sub

    ' The form's default instance (My.Forms), with the program's globals set as its start sets them.
    Private Shared Function Predeterminado(ByVal bd As BaseDemo, ByVal nombre As String) As Object
        ' Only the side effect of bd.Formulario setting the globals is wanted, so the instance it
        ' makes is disposed at once.
        CType(bd.Formulario(nombre), IDisposable).Dispose()
        ' The program's My.MyProject type is found through the assembly of a Registro instance.
        Dim mio = bd.Nuevo("Registro").GetType().Assembly.GetType("Sistema_de_Ventas.My.MyProject")
        ' Forms is a non-public static property, so it is read with a Nothing target.
        Dim formularios = mio.GetProperty("Forms", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
        ' The property named after the form returns that form's default instance.
        Return formularios.GetType().GetProperty(nombre).GetValue(formularios)
    End Function

    <Fact>
    Public Sub ValesFacturados_SoloLosValesDePedidosFacturados()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmValesFacturados")
            frm.Show()
            Dim vales As Data.DataTable = DocumentosTests.Campo(frm, "DgvVales").DataSource
            ' Single fails unless exactly one voucher is listed, and that voucher must be 7002.
            Assert.Equal("7002", vales.Rows.Cast(Of Data.DataRow)().Single()("vale").ToString)
        End Using
    End Sub

    <Fact>
    Public Sub SaldoDocumentos_LeeYGrabaElSaldoDeUnaFactura()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmSaldoDocumentos")
            frm.Show()
            ' Combo value 2 stands for the document that the check below finds under SII code 34.
            DocumentosTests.Campo(frm, "CmbCoddoc").SelectedValue = 2
            DocumentosTests.Campo(frm, "TxtNumero").Value = 501
            Assert.True(frm.Consulta())
            ' The balance read for invoice 501 is 20000, the same one the payment test starts
            ' from.
            Assert.Equal(20000.0, DocumentosTests.Campo(frm, "TxtSaldo").Value)
            DocumentosTests.Campo(frm, "TxtSaldo").Value = 5000.0
            Assert.True(frm.Grabar())
            Assert.Equal("5000", DocumentosTests.Valor(bd, "SELECT CAST(saldodocumento AS int) FROM venEncabezado WHERE codsii = 34 AND numinv = 501"))

            DocumentosTests.Campo(frm, "TxtNumero").Value = 999
            ' Number 999 does not exist, so Consulta fails and Grabar then refuses too.
            Assert.False(frm.Consulta())
            Assert.False(frm.Grabar())
        End Using
    End Sub

    <Fact>
    Public Sub InformeDGI_DocumentosEmitidosDelPeriodoConLosNombresDePanama()
        Using bd As New BaseDemo()
            Dim frm = bd.Formulario("frmInformeDGI")
            frm.Show()
            ' The report is built by clicking the form's own button.
            DocumentosTests.Campo(frm, "BtnGenerar").PerformClick()
            Dim grilla As Windows.Forms.DataGridView = DocumentosTests.Campo(frm, "DgvInforme")
            ' The count covers printed (flgimp = 'S') group 10 documents from the first day of the
            ' month to today; on the 15th, DATEADD adds 1 − 15 = −14 days.
            Dim emitidos = DocumentosTests.Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10 AND flgimp = 'S' AND CONVERT(date, fecdoc) BETWEEN CONVERT(date, DATEADD(day, 1 - DAY(GETDATE()), GETDATE())) AND CONVERT(date, GETDATE())")
            Assert.Equal(emitidos, CStr(grilla.Rows.Count))
            Assert.Contains(grilla.Rows.Cast(Of Windows.Forms.DataGridViewRow)(), Function(r) CLng(r.Cells("numinv").Value) = 1001 AndAlso CStr(r.Cells("RutCliente").Value) <> "")
            ' Document 1002 must be left out of the report, while 1001 appears with a client RUT.
            Assert.DoesNotContain(grilla.Rows.Cast(Of Windows.Forms.DataGridViewRow)(), Function(r) CLng(r.Cells("numinv").Value) = 1002)
            ' The column headers are renamed: the RUT column reads RUC and the tax column reads
            ' ITBMS.
            Assert.Equal("RUC", grilla.Columns("RutCliente").HeaderText)
            Assert.Equal("ITBMS", grilla.Columns("iva").HeaderText)
        End Using
    End Sub

    <Fact>
    Public Sub DatosExportacion_GrabadosConLaFacturaDeExportacionYLeidosDesdeElExportador()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmDocumentos")
            frm.Tag = New String() {"1", Nothing, Nothing, Nothing}
            frm.Show()
            frm.NuevoDocumento()
            ' Value 8 is the export invoice type, which is saved under SII code 110.
            DocumentosTests.Campo(frm, "Cmb_TipoDocto").SelectedValue = 8
            DocumentosTests.Campo(frm, "txtRutcte").Text = "96555444"
            frm.Consulta_Cte(False)
            frm.AgregarArticulo("0101001", 2D)
            DocumentosTests.Campo(frm, "txtNuminv").Text = "1"
            Dim pestanas As Windows.Forms.TabControl = DocumentosTests.Campo(frm, "TabControl1")
            pestanas.SelectedIndex = 4
            DocumentosTests.Campo(frm, "BtnDatosExportacion").PerformClick()
            ' The export dialog is looked up by Name among the open forms; Single fails if it is
            ' missing or open twice.
            Dim datos = Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Single(Function(f) f.Name = "DatosExportacion")
            DocumentosTests.Campo(datos, "CodPaisDestin").SelectedValue = 224
            DocumentosTests.Campo(datos, "CmbCodViaTransp").SelectedValue = 4
            DocumentosTests.Campo(datos, "TxtMarcas").Text = "DEMO"
            ' The dialog is closed before Grabar, and its values are still saved, as the check
            ' below shows.
            datos.Close()
            Assert.True(frm.Grabar(), String.Join(" | ", avisos.Textos))
            Assert.Equal("224 4 DEMO", DocumentosTests.Valor(bd, "SELECT CONVERT(varchar, CodPaisDestin) + ' ' + CONVERT(varchar, CodViaTransp) + ' ' + Marcas FROM VenExportacionDatos WHERE codsii = 110 AND numinv = 1"))
            ' copiar_datos fills the dic_documento global, where the country is read back as the
            ' string "224".
            Assert.True(frm.copiar_datos())
            Assert.Equal("224", bd.Variable("dic_documento")("CodPaisDestin"))
            frm.Close()

            ' The ribbon's Exportador opens the saved invoice on its export data; no number is refused.
            Dim exportador = bd.Formulario("FrmExportador")
            exportador.Show()
            DocumentosTests.Campo(exportador, "CmbCoddoc").SelectedValue = 8
            ' With no number entered, Abrir returns Nothing and raises one message.
            Assert.Null(exportador.Abrir())
            Assert.Single(avisos.Textos)
            DocumentosTests.Campo(exportador, "TxtNumero").Value = 1
            ' Abrir returns the document form it opened, and its client and export data are read
            ' next.
            Dim otra = exportador.Abrir()
            Assert.Equal("DISTRIBUIDORA SUR S.A.", DocumentosTests.Campo(otra, "txtNomcte").Text)
            DocumentosTests.Campo(otra, "BtnDatosExportacion").PerformClick()
            datos = Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Single(Function(f) f.Name = "DatosExportacion")
            ' The reopened dialog shows the saved country 224 and marks DEMO.
            Assert.Equal(224, DocumentosTests.Campo(datos, "CodPaisDestin").SelectedValue)
            Assert.Equal("DEMO", DocumentosTests.Campo(datos, "TxtMarcas").Text)
            otra.Close()
            exportador.Close()
        End Using
    End Sub

End Class
