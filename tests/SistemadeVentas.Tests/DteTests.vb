''' <summary>
''' The DTE screens (folio control, a DTE's SII state and history, RCOF, assignment) and the main window's
''' bulk downloads, driven through their own members on the seeded demo database (BaseDemo, GrillasPuntoVentaTests.vb).
''' </summary>
Public Class DteTests

    ''' <summary>
    ''' Loads a receipt CAF (type 39) for folios 1 to 50 and issues receipts 1 and 2 before listing.
    ''' The type-39 row then shows the range 1 to 50, 2 used, last folio 2, and 50 − 2 = 48
    ''' available.
    ''' </summary>
    <Fact>
    Public Sub ControlFolio_CafDeBoletasCargadoYDosBoletasEmitidas_MuestraUsadosYDisponibles()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmControlFolio")
            ' Caf copies the seeded invoice CAF into a temp file, rewriting its type to 39 and its
            ' range to 1–50. CargarCaf then loads that file as a new CAF.
            frm.CargarCaf(Caf(bd, 39, 1, 50))
            ' Coddoc 4 issues receipts, so both folios fall inside the range just loaded.
            Emitir(bd, 4, "1") : Emitir(bd, 4, "2")
            ' Listar runs after both issues, so the counts it computes already include them.
            frm.Listar()
            ' Single fails the test when the grid has no type-39 row or more than one.
            Dim fila = CType(Campo(frm, "DgvFolios").DataSource, Data.DataTable).Select("Tipo = 39").Single()
            ' The column names and expected values pair up by position. For example, Disponibles
            ' is Hasta − Desde + 1 − Usados: 50 − 1 + 1 − 2 = 48.
            Assert.Equal({"1", "50", "2", "2", "48"}, {"Desde", "Hasta", "Usados", "Ultimo", "Disponibles"}.Select(Function(c) fila(c).ToString()).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub OtrosEmisores_DBNetSignatureYAcepta_EscribenElArchivoDelDocumento()
        ' Without in-house DTE the parameters' doctoelectronico chooses the writer; each writes into directorio1 (Signature
        ' then notifies on the main window, so on a thread that may make it).
        EnSta(Sub()
                  ' Dialogos is disposed with the database at the end of the Using.
                  Using bd As New BaseDemo(), avisos As New Dialogos()
                      ' Every writer is pointed at the same folder, so each iteration's file is
                      ' looked up there.
                      Dim carpeta = IO.Path.Combine(Datos(bd), "DteOtros")
                      ' Turning dteHab off makes the issue go through the external writer selected
                      ' by doctoelectronico, not the in-house DTE.
                      bd.Ejecutar("UPDATE VenParametros SET dteHab = 0, directorio1 = '" & carpeta & "'")
                      ' These globals are what the third entry's writer reads; the folder is the
                      ' same one as directorio1.
                      bd.Variable("G_Acepta_Servidor") = "127.0.0.1" : bd.Variable("G_Acepta_Puerto") = "1" : bd.Variable("G_Acepta_Directorio") = carpeta
                      ' Each entry splits on ':' into three parts: the doctoelectronico code, the
                      ' folio to issue, and the file that code's writer is expected to produce.
                      ' For example, "S:1005:…" issues invoice 1005 and expects
                      ' 033_NPG_FACAFE_1005.SPF.
                      For Each emisor In {"S:1005:033_NPG_FACAFE_1005.SPF", "A:1006:E77111222T33F1006.txt", "D:1004:E077111222T033F0000001004.txt"}
                          Dim partes = emisor.Split(":"c)
                          bd.Ejecutar("UPDATE VenParametros SET doctoelectronico = '" & partes(0) & "'")
                          ' The shared method is invoked with no instance between the parameter
                          ' update and the issue. That way the issue reads the doctoelectronico
                          ' value just written.
                          bd.Nuevo("ParametrosVen").GetType().GetMethod("InvalidarCacheParametros").Invoke(Nothing, Nothing)
                          Emitir(bd, 1, partes(1))
                          ' The file is read as ISO-8859-1, the encoding the other file reads here
                          ' also use. The check only needs the folio text to appear somewhere in
                          ' it.
                          Assert.Contains(partes(1), IO.File.ReadAllText(IO.Path.Combine(carpeta, partes(2)), Text.Encoding.GetEncoding("ISO-8859-1")))
                      Next
                      ' Clears the two globals set before the loop once all three writers have
                      ' passed.
                      bd.Variable("G_Acepta_Servidor") = "" : bd.Variable("G_Acepta_Directorio") = ""
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub Acepta_FacturaSinSusFechas_ArchivoFallidoDevuelveFalse()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' Formulario also hands out non-form classes; here it is the file writer whose methods
            ' the test calls directly.
            Dim escritor = bd.Formulario("ClsAcepta")
            ' A fresh list, so the count checked below holds only what this call records.
            escritor.errordte = New List(Of String)
            ' An invoice's data without its issue and due dates: the file cannot be written whole.
            bd.Variable("dic_documento") = New Dictionary(Of String, String) From {{"GruDoc", "10"}, {"CodDoc", "1"}, {"CodPag", "1"}}
            ' The result comes back late-bound and is converted with CBool. A False here means the
            ' writer refused the incomplete document.
            Assert.False(CBool(escritor.ArchivoFACTURA(False, IO.Path.Combine(Datos(bd), "E77111222T33F1.txt"))))
            ' Exactly one error entry is expected for the missing dates, not one per missing
            ' field.
            Assert.Single(escritor.errordte)
        End Using
    End Sub

    <Fact>
    Public Sub Acepta_LineaSinDescuentoTrasUnaConDescuento_NoLlevaElDescuentoAnterior()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmDocumentos")
            ' The same four-element Tag that Emitir gives the form, with only its first element
            ' set.
            frm.Tag = New String() {"1", Nothing, Nothing, Nothing}
            frm.Show()
            ' Same order as Emitir: load the document types, start a new document, then pick type,
            ' customer and articles. Selecting values before NuevoDocumento would be reset by it.
            frm.Carga_tipo_doc(True)
            frm.NuevoDocumento()
            Campo(frm, "Cmb_TipoDocto").SelectedValue = 1
            Campo(frm, "txtRutcte").Text = "77111222"
            ' Consulta_Cte fills the customer data from the RUT typed just before; the False
            ' argument matches every call in this file.
            frm.Consulta_Cte(False)
            ' Two lines, so the second can carry an empty discount after the first.
            frm.AgregarArticulo("0101001", 1D) : frm.AgregarArticulo("0101002", 1D)
            Campo(frm, "txtNuminv").Text = "1009"
            ' copiar_datos copies the document into the globals the writer reads, including the
            ' detail grid read back below.
            Assert.True(frm.copiar_datos())
            ' The first line with a discount of 5, the second with its discount cell empty.
            Dim lineas = CType(bd.Variable("dgvdetalle_g"), Windows.Forms.DataGridView).Rows
            ' The discounts are set after the copy, on the shared grid itself, because that grid
            ' is what ArchivoFACTURA reads.
            lineas(0).Cells("descuento").Value = 5 : lineas(1).Cells("descuento").Value = Nothing
            Dim archivo = IO.Path.Combine(Datos(bd), "E77111222T33F1009.txt")
            Dim escritor = bd.Formulario("ClsAcepta")
            escritor.errordte = New List(Of String)
            escritor.ArchivoFACTURA(False, archivo)
            ' Each INT1 record is one item line. After splitting on '|', index 11 is the twelfth
            ' field, the line's discount.
            Dim descuentos = IO.File.ReadAllLines(archivo).Where(Function(l) l.StartsWith("INT1|")).Select(Function(l) l.Split("|"c)(11))
            ' An empty field for the second line shows the value 5 from the line before was not
            ' reused.
            Assert.Equal({"5", ""}, descuentos.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub AceptaExportacion_EnMonedaExtranjera_EscribeElPrecioEnEsaMoneda()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' Exportacion saves an export document with two units of one article and returns the
            ' shared detail grid the writer reads.
            Dim grilla = Exportacion(bd)
            ' A document in another currency: its unit price (preunipar) and line amount (pretotpar) in that currency.
            bd.Variable("dic_documento")("Moneda") = "2"
            ' The pretotpar column is added here, so the grid the document copy gives has no such
            ' column to begin with.
            grilla.Columns.Add("pretotpar", "pretotpar")
            grilla.Rows(0).Cells("preunipar").Value = 7 : grilla.Rows(0).Cells("pretotpar").Value = 14
            ' Index 6 of the first INT1 record holds the unit price. It must be 7, the preunipar
            ' value, not the price in the base currency.
            Assert.Equal("7", LineaExportacion(bd)(6))
        End Using
    End Sub

    <Fact>
    Public Sub AceptaExportacion_LineaConDescuento_MontoEsElTotalDeLaLinea()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' Only the first of the document's lines is changed.
            Dim linea = Exportacion(bd).Rows(0)
            ' A discount of 100 on the line: its total is the two at their price less 100, as the screen computes it.
            linea.Cells("descuento").Value = 100 : linea.Cells("pretot").Value = 2 * linea.Cells("preuni").Value - 100
            ' Index 7 of the first INT1 record holds the line amount, which must equal pretot
            ' after the discount.
            Assert.Equal(CStr(linea.Cells("pretot").Value), LineaExportacion(bd)(7))
        End Using
    End Sub

    <Fact>
    Public Sub Offline_FacturaFirmadaSinEnviar_SuArchivoEnLosPendientesDeElraRa()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' As config.ini [DTE_PELDAREX] OFFLINE=1 and ElraRa's folder and key (DTE_OFFLINE_CARPETA, DTE_OFFLINE_CLAVE) give it.
            Dim carpeta = IO.Path.Combine(Datos(bd), "Offline")
            ' The variable name DteOffiline is used exactly as the program spells it.
            bd.Variable("DteOffiline") = True : bd.Variable("carpetaOffline") = carpeta
            ' The same key "k" is used below to decrypt the fields of the pending file.
            Environment.SetEnvironmentVariable("DTE_OFFLINE_CLAVE", "k")
            ' The Finally turns offline mode back off even when the issue throws.
            Try
                Emitir(bd, 1, "1007")
            Finally
                bd.Variable("DteOffiline") = False
            End Try
            ' The pending entry's name joins four values with ';': the company RUT, 1, SII type 33
            ' and folio 1007.
            Dim json = IO.File.ReadAllText(IO.Path.Combine(carpeta, "0_Pendientes", "76123456;1;33;1007"))
            ' The regex takes the text after `"name": `, skipping an optional opening quote and
            ' stopping at a quote, comma or line break. That way both quoted strings and bare
            ' numbers are read.
            Dim campo = Function(n As String) Text.RegularExpressions.Regex.Match(json, """" & n & """: ""?([^"",\r\n]*)").Groups(1).Value
            ' Clase_EncDec is set up with the key through its method a before decrypting.
            Dim cifrado As New EncDec.Clase_EncDec
            cifrado.a("k")
            ' Fields A and B are stored encrypted and must decrypt to the company RUT and the
            ' demo's connection string. TipoDte and Folio are stored in plain text.
            Assert.Equal({"76123456", bd.Variable("StrCon"), "33", "1007"}, {cifrado.DecryptText(campo("A")), cifrado.DecryptText(campo("B")), campo("TipoDte"), campo("Folio")})
            ' PathDte names the signed DTE file written next to the pending entry; its XML must
            ' carry the folio.
            Assert.Contains("<Folio>1007</Folio>", IO.File.ReadAllText(campo("PathDte")))
            ' The document is still recorded once in VenDte, even though it was not sent.
            Assert.Equal("1", Valor(bd, "SELECT COUNT(*) FROM VenDte WHERE codsii = 33 AND numinv = 1007"))
        End Using
    End Sub

    <Fact>
    Public Sub ControlFolio_ArchivoSinRango_NoSeCarga()
        Using bd As New BaseDemo()
            ' GetTempFileName creates an empty file, which is then overwritten with a CAF that has
            ' a type but no folio range.
            Dim ruta = IO.Path.GetTempFileName()
            IO.File.WriteAllText(ruta, "<AUTORIZACION><CAF><DA><TD>39</TD></DA></CAF></AUTORIZACION>")
            ' The count before the load is kept, so the check below is unaffected by the CAFs the
            ' demo already seeds.
            Dim antes = Valor(bd, "SELECT COUNT(*) FROM VENcaf WHERE codsii = 39")
            ' Loading must fail with an exception of any type.
            Assert.ThrowsAny(Of Exception)(Sub() bd.Formulario("FrmControlFolio").CargarCaf(ruta))
            ' The failed load must leave no partial type-39 row behind.
            Assert.Equal(antes, Valor(bd, "SELECT COUNT(*) FROM VENcaf WHERE codsii = 39"))
        End Using
    End Sub

    <Fact>
    Public Sub EstadoEHistorialSii_FacturaEmitidaYAceptada_MuestraEstadoYEventos()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' Issuing 1004 gives the document a signed DTE, which the status screen reports on.
            Emitir(bd, 1, "1004")
            ' In this test, estado_sii 3 on the document header is what the screen shows as
            ' "Aceptado".
            bd.Ejecutar("UPDATE venEncabezado SET estado_sii = 3, fecmod = GETDATE() WHERE codsii = 33 AND numinv = 1004")
            Dim estado = bd.Formulario("AyuDTE")
            estado.Cargar("33", "1004")
            ' Rows become a dictionary from the first column (the label) to the second (the
            ' value). A repeated label would make ToDictionary throw.
            Dim filas = CType(Campo(estado, "DgvEstado").DataSource, Data.DataTable).Rows.Cast(Of Data.DataRow)().ToDictionary(Function(f) f(0).ToString(), Function(f) f(1).ToString())
            Assert.Equal("Aceptado", filas("Estado SII"))
            ' Any value other than "No generado" passes, since the signed DTE exists after Emitir.
            Assert.NotEqual("No generado", filas("DTE firmado"))
            Dim historial = bd.Formulario("AyuDteHistorialDocumentoSii")
            historial.Cargar("33", "1004")
            ' Each event becomes "Evento:Detalle"; events with no detail end in a bare colon.
            Dim eventos = CType(Campo(historial, "DgvHistorial").DataSource, Data.DataTable).Rows.Cast(Of Data.DataRow)().Select(Function(f) f("Evento") & ":" & f("Detalle")).ToList()
            ' Both sides are sorted, so the check ignores the order in which the history lists its
            ' events.
            Assert.Equal({"Documento grabado:", "DTE generado y firmado:", "Estado SII:Aceptado"}, eventos.OrderBy(Function(x) x).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Rcof_DosBoletasDelDia_FirmadoYListadoConSusCantidades()
        EnSta(Sub()
                  Using bd As New BaseDemo(), avisos As New Dialogos()
                      ' The RCOF list and XML are read from the certification database, so the
                      ' global connections must be set first.
                      FacturasGlobales(bd)
                      ' Receipts 1 and 2 need a type-39 CAF covering them before they can be
                      ' issued.
                      bd.Formulario("FrmControlFolio").CargarCaf(Caf(bd, 39, 1, 50))
                      Emitir(bd, 4, "1") : Emitir(bd, 4, "2")
                      Dim frm = bd.Formulario("FrmGeneradorRcof")
                      ' Generar returns the sequence number under which this RCOF is stored; it is
                      ' used below to find it.
                      Dim secuencia As Integer = frm.Generar(Today)

                      Dim lista As New Data.DataTable
                      Using cn As New Data.SqlClient.SqlConnection(bd.Variable("cnxGlobalCertificacion"))
                          ' The query window runs from midnight today to one second before
                          ' tomorrow (23:59:59). The '1' and the table name are passed as the
                          ' listing expects them.
                          Call New Data.SqlClient.SqlDataAdapter(String.Format("EXECUTE spListarRcof '{0}','{1}','1','xmlrcof_76123456'", Today, Today.AddDays(1).AddSeconds(-1)), cn).Fill(lista)
                      End Using
                      ' Single fails if this sequence number appears zero times or more than once.
                      Dim fila = lista.Select("secuencia = " & secuencia).Single()
                      ' The two receipts beside the two the demo issues today (05_PuntoVenta.sql, 3001 and 3002).
                      Assert.Equal({"4", "1 - 2, 3001 - 3002", "0"}, {fila("cant39").ToString(), fila("totalrango39").ToString(), fila("cant61").ToString()})
                      ' Firmado loads the stored RCOF bytes as XML and checks every signature in
                      ' them.
                      Dim xml = Firmado(bd, "cnxGlobalCertificacion", "SELECT rcof_xml FROM xmlrcof_76123456 WHERE secuencia_envio = " & secuencia & " ")
                      ' FoliosEmitidos in the signed XML matches the 4 counted in the listing.
                      Assert.Equal("4", xml.GetElementsByTagName("FoliosEmitidos")(0).InnerText)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub Cesion_DosFacturas_AecFirmadoEnLaGrillaYSuEstado()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' The production connection points to the "facturas" database on the same server as
            ' the demo, where the assignment's XML is stored.
            bd.Variable("cnxGlobalProducion") = bd.StrCon.Replace("Prixus_76123456", "facturas")
            Emitir(bd, 1, "1004") : Emitir(bd, 1, "1005")
            ' Cesion builds the form with one entry per folio, each for SII type 33.
            Dim frm = Cesion(bd, "1004", "1005")
            Campo(frm, "TxtRutCesionario").Text = "76555444-3"
            Campo(frm, "TxtNombreCesionario").Text = "FACTORING SUR S.A."
            ' Generar needs the assignee's RUT and name set on the form before it runs.
            frm.Generar()

            Dim lista As New Data.DataTable
            Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
                ' Zero for deudor, type and document number appears to mean no filter on them. The
                ' date window covers all of today.
                Call New Data.SqlClient.SqlDataAdapter(String.Format("EXECUTE [sp_venListarFacturasConCesion] @rut = '76123456', @fecini='{0}', @fecfin='{1}', @rutdeudor = 0, @codsii = 0, @numdoc = 0", Today, Today.AddDays(1).AddSeconds(-1)), cn).Fill(lista)
            End Using
            ' Filtering to numinv ≥ 1004 leaves only the two invoices issued here. Each must show
            ' the assignee and estadocesion 1.
            Assert.Equal({"1004:FACTORING SUR S.A.:1", "1005:FACTORING SUR S.A.:1"}, lista.Rows.Cast(Of Data.DataRow)().Where(Function(f) CLng(f("numinv")) >= 1004).Select(Function(f) f("numinv") & ":" & f("cesionario") & ":" & f("estadocesion")).OrderBy(Function(x) x).ToArray())
            ' Folio 1005 is checked; its AEC is read from the assignment table and every signature
            ' in it is verified.
            Dim aec = Firmado(bd, "cnxGlobalProducion", "SELECT aec_xml FROM xmlcesion_76123456 WHERE tipo_sii = 33 AND numdoc = 1005")
            ' Four signatures in the xmldsig namespace are counted in the AEC; Firmado has already
            ' verified each one.
            Assert.Equal(4, aec.GetElementsByTagName("Signature", "http://www.w3.org/2000/09/xmldsig#").Count)
            ' The first Folio in the AEC is the assigned invoice's.
            Assert.Equal("1005", aec.GetElementsByTagName("Folio")(0).InnerText)

            Dim estado = bd.Formulario("AyuDteEstadoCesion")
            ' The assignment status screen is loaded by type and folio, as the DTE status screen
            ' is.
            estado.Cargar("33", "1005")
            Dim filas = CType(Campo(estado, "DgvEstado").DataSource, Data.DataTable).Rows.Cast(Of Data.DataRow)().ToDictionary(Function(f) f(0).ToString(), Function(f) f(1).ToString())
            Assert.Equal("FACTORING SUR S.A.", filas("Cesionario"))
            ' A freshly generated assignment shows "En espera".
            Assert.Equal("En espera", filas("Estado de la cesión"))
        End Using
    End Sub

    <Fact>
    Public Sub Cesion_FacturaSinDte_NoSeCede()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' Set as in the test above, so the failure below comes from the document, not from a
            ' missing connection.
            bd.Variable("cnxGlobalProducion") = bd.StrCon.Replace("Prixus_76123456", "facturas")
            ' Folio 1001 is not issued in this test, so it has no DTE to assign.
            Dim frm = Cesion(bd, "1001")
            Campo(frm, "TxtRutCesionario").Text = "76555444-3"
            Campo(frm, "TxtNombreCesionario").Text = "FACTORING SUR S.A."
            ' Generar must throw, not produce an AEC.
            Assert.ThrowsAny(Of Exception)(Sub() frm.Generar())
            ' No assignment row may exist for 1001 in the production database.
            Assert.Equal("0", Valor(bd, "SELECT COUNT(*) FROM facturas.dbo.xmlcesion_76123456 WHERE numdoc = 1001"))
        End Using
    End Sub

    <Fact>
    Public Sub DescargaMasivaPdf_DosFacturasDeLaGrilla_DosPdfDesdeElServicio()
        EnSta(Sub()
                  Using bd As New BaseDemo(), avisos As New Dialogos()
                      Emitir(bd, 1, "1004") : Emitir(bd, 1, "1005")
                      Servicio(bd, Sub(principal, cola)
                                       ' The grid's tab opens on its credit-terms filter ("PLAZOS"), with the classes the window's Load
                                       ' gives it; the download then takes the two invoices.
                                       For Each miembro In {"unEncabezado:ClsEncabezado", "ParametrosVen:ParametrosVen"}
                                           ' Each entry is "field:class". The field is looked up
                                           ' as public or private and given a new instance of the
                                           ' class, as the window's Load does.
                                           principal.GetType().GetField(miembro.Split(":"c)(0), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).SetValue(principal, bd.Nuevo(miembro.Split(":"c)(1)))
                                       Next
                                       Pulsar(principal, "btnFacturasPagadas")
                                       Assert.Equal("PLAZOS", Campo(principal, "cmbCondicionFacturasPagadas").Text)
                                       Dim grilla As New Data.DataTable
                                       ' The three columns are the ones the download reads from
                                       ' the grid.
                                       grilla.Columns.Add("codsii") : grilla.Columns.Add("numinv") : grilla.Columns.Add("origen")
                                       ' 1003 was never emitted: the service does not hold it, and the download goes on past it.
                                       grilla.Rows.Add("33", "1004", "") : grilla.Rows.Add("33", "1003", "") : grilla.Rows.Add("33", "1005", "")
                                       ' Invoices are downloaded in the grid's row order, so 1003
                                       ' falls between the two that exist.
                                       Campo(principal, "dgvFacturasPagadas").DataSource = grilla
                                       ' The button reads "Cancelar PDF" while the download runs and again "Descargar PDF" once its message is closed.
                                       Dim boton = Pulsar(principal, "btnSaldoDocDescarPdf")
                                       ' The text is read right after the click, before Esperar
                                       ' runs any posted continuation. The download is therefore
                                       ' still in progress at this point.
                                       Assert.Equal("Cancelar PDF", boton.Text)
                                       ' Esperar keeps running the posted continuations until the
                                       ' button is reset, which happens at the very end of the
                                       ' download.
                                       Esperar(cola, Function() boton.Text = "Descargar PDF")
                                       ' Only 1004 and 1005 are checked; no file for 1003 is
                                       ' looked for.
                                       Pdfs(bd, "DteSaldosPdfBackup")
                                   End Sub)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub DescargaMasivaCotizaciones_DosCotizacionesDeLaGrilla_SusPdfDelInforme002()
        EnSta(Sub()
                  Using bd As New BaseDemo(), avisos As New Dialogos()
                      ' The PATH is prefixed with ':' as the separator, so the win32 helper folder
                      ' is searched first.
                      Environment.SetEnvironmentVariable("PATH", IO.Path.Combine(BaseDemo.Raiz(), "stubs", "win32") & ":" & Environment.GetEnvironmentVariable("PATH"))
                      ' The PDFs are searched under this folder, including its subfolders.
                      bd.Variable("carpetaCotizaciones") = IO.Path.Combine(Datos(bd), "PrixusCotizaciones")
                      Dim principal = bd.Formulario("FrmMenuPrincipal")
                      ' The context is installed before the click, so the click's continuations
                      ' land in cola and not on another thread.
                      Dim cola As New ColaDeMensajes()
                      Threading.SynchronizationContext.SetSynchronizationContext(cola)
                      Dim grilla As New Data.DataTable
                      ' Only numdoc is needed; each row names one quotation.
                      grilla.Columns.Add("numdoc") : grilla.Rows.Add("101") : grilla.Rows.Add("102")
                      Campo(principal, "DgvListaCotizaciones").DataSource = grilla
                      Dim boton = Pulsar(principal, "btnExportarCotPDF")
                      ' The download has finished when the button shows "Descargar PDF" again.
                      Esperar(cola, Function() boton.Text = "Descargar PDF")
                      Dim pdfs = IO.Directory.GetFiles(bd.Variable("carpetaCotizaciones"), "*.pdf", IO.SearchOption.AllDirectories)
                      ' The names are sorted before comparing, so the order in which files were
                      ' written doesn't matter. Exactly two PDFs must exist.
                      Assert.Equal({"Cotizacion 101.pdf", "Cotizacion 102.pdf"}, pdfs.Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
                      ' "%PDF" is the PDF header, checked on the first file found.
                      Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(pdfs(0)), 0, 4))
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub DescargaMasivaEmitidos_DosFacturas_XmlFirmadoYPdfDesdeElServicio()
        EnSta(Sub()
                  Using bd As New BaseDemo(), avisos As New Dialogos()
                      Emitir(bd, 1, "1004") : Emitir(bd, 1, "1005")
                      Servicio(bd, Sub(principal, cola)
                                       Dim grilla As New Data.DataTable
                                       grilla.Columns.Add("codsii") : grilla.Columns.Add("numinv") : grilla.Columns.Add("origen") : grilla.Columns.Add("estado_sii")
                                       ' Both rows carry estado_sii 3, as accepted documents do in
                                       ' the other tests.
                                       grilla.Rows.Add("33", "1004", "", "3") : grilla.Rows.Add("33", "1005", "", "3")
                                       Campo(principal, "DgvListaDoc").DataSource = grilla
                                       Dim xml = Pulsar(principal, "btnDocumEmitDescarXml")
                                       ' The XML button is re-enabled once its download ends,
                                       ' which is what the wait watches for.
                                       Esperar(cola, Function() xml.Enabled)
                                       For Each folio In {"1004", "1005"}
                                           ' Whitespace is preserved because signature digests
                                           ' cover the exact text; reformatting it would make
                                           ' Verificar fail.
                                           Dim documento As New Xml.XmlDocument With {.PreserveWhitespace = True}
                                           ' Each XML is saved as "<type>_<folio>.xml" in today's
                                           ' DteEmitidosBackup folder.
                                           documento.Load(IO.Path.Combine(Carpeta(bd, "DteEmitidosBackup"), "33_" & folio & ".xml"))
                                           Assert.Equal(folio, documento.GetElementsByTagName("Folio")(0).InnerText)
                                           Verificar(documento)
                                       Next
                                       ' The PDF download runs after the XML one has finished,
                                       ' using the same grid.
                                       Dim pdf = Pulsar(principal, "btnDocumEmitDescarPdf")
                                       Esperar(cola, Function() pdf.Text = "Descargar PDF")
                                       Pdfs(bd, "DteEmitidosPdfBackup")
                                   End Sub)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub DescargaMasivaRecibidos_DosDocumentosDelDia_SusXml()
        EnSta(Sub()
                  Using bd As New BaseDemo(), avisos As New Dialogos()
                      ' The received documents come from the global invoicing databases, so the
                      ' connections are set first.
                      FacturasGlobales(bd)
                      bd.Variable("carpetaDte") = IO.Path.Combine(Datos(bd), "PrixusDTE")
                      Dim principal = bd.Formulario("FrmMenuPrincipal")
                      ' mdlEmpresa.Actualizar is given the demo company's RUT. Every main-window
                      ' test here calls it before using the window.
                      principal.GetType().Assembly.GetType("Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa").GetMethod("Actualizar").Invoke(Nothing, {"76123456"})
                      ' Opens Documentos Recibidos before the context is installed; only the
                      ' download's continuations go to cola.
                      Pulsar(principal, "btnDocumRecib")
                      Dim cola As New ColaDeMensajes()
                      Threading.SynchronizationContext.SetSynchronizationContext(cola)
                      ' The button is read back from Pulsar so its Enabled state can be polled.
                      Dim boton = Pulsar(principal, "btnDocumRecibDescarXml")
                      Esperar(cola, Function() boton.Enabled)
                      Dim recibidos = Carpeta(bd, "DteRecibidosBackup")
                      ' Exactly two received documents of today are saved, named by type and
                      ' folio.
                      Assert.Equal({"33_8001.xml", "34_310.xml"}, IO.Directory.GetFiles(recibidos).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f).ToArray())
                      Dim documento As New Xml.XmlDocument
                      documento.Load(IO.Path.Combine(recibidos, "34_310.xml"))
                      ' The saved XML is the issuer's full document, including the RznSoc element.
                      Assert.Equal("Ferreteria Los Andes Ltda", documento.GetElementsByTagName("RznSoc")(0).InnerText)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub DetalleAcuse_DocumentoRecibidoAceptado_MuestraElMotivoDelSii()
        EnSta(Sub()
                  Using bd As New BaseDemo(), avisos As New Dialogos()
                      ' Recibidos returns the main window with the received-documents grid already
                      ' filled.
                      Dim principal = Recibidos(bd)
                      Dim grilla = Campo(principal, "dgvDocumRecib")
                      ' Rows are cast from the untyped collection; Single fails unless exactly one
                      ' row has folio 8001.
                      Dim fila = CType(grilla.Rows, IEnumerable).Cast(Of Windows.Forms.DataGridViewRow)().Single(Function(f) f.Cells("dgvDocumRecibFolio").Value.ToString() = "8001")
                      ' The click handler is invoked directly with the acuse column's index and
                      ' the row's index, as a click on that cell would raise it.
                      principal.GetType().GetMethod("dgvDocumRecib_CellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(principal, {grilla, New Windows.Forms.DataGridViewCellEventArgs(grilla.Columns("acuse").Index, fila.Index)})
                      ' Dialogos captured exactly one message: the acknowledgement detail for an
                      ' accepted document.
                      Assert.Equal({"Detalle del Acuse: Acepta Contenido del Documento"}, avisos.Textos.ToArray())
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub DocumentosRecibidos_LaVistaEmpiezaEnAcuseYSigueAlCursorHastaMotivoSii()
        EnSta(Sub()
                  Using bd As New BaseDemo(), avisos As New Dialogos()
                      Dim grilla = Campo(Recibidos(bd), "dgvDocumRecib")
                      ' The header cell's rectangle (row −1) is in view when it has width, starts
                      ' at or right of the row headers, and ends inside the client area.
                      Dim enVista = Function(columna As Object) As Boolean
                                        Dim celda As Drawing.Rectangle = grilla.GetCellDisplayRectangle(columna.Index, -1, False)
                                        Return celda.Width > 0 AndAlso celda.X >= grilla.RowHeadersWidth AndAlso celda.Right <= grilla.ClientSize.Width
                                    End Function
                      ' Right after the grid fills, its first column is in view.
                      Assert.True(enVista(grilla.Columns("CheckBoxAcuse")))
                      ' The right arrow key takes the current cell from Tipo DTE through each column after it, each in view.
                      Dim leidas As New List(Of String)
                      ' At the last column the right arrow leaves the current cell where it is.
                      ' Its header is then already in leidas, and the loop ends.
                      While Not leidas.Contains(grilla.CurrentCell.OwningColumn.HeaderText)
                          Assert.True(enVista(grilla.CurrentCell.OwningColumn), grilla.CurrentCell.OwningColumn.HeaderText)
                          leidas.Add(grilla.CurrentCell.OwningColumn.HeaderText)
                          ' OnKeyDown is protected, so it is invoked by reflection to handle the
                          ' key as the grid would.
                          grilla.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grilla, {New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.Right)})
                      End While
                      ' Twenty distinct headers were visited, ending at Motivo SII.
                      Assert.Equal(20, leidas.Count)
                      Assert.Equal("Motivo SII", leidas.Last())
                      ' The frozen Acuse column stays in view beside it.
                      Assert.True(enVista(grilla.Columns("CheckBoxAcuse")))
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub EnvioAlSii_DosFacturas_NumerosDeAtencionCrecientesConSuSobre()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Emitir(bd, 1, "1004") : Emitir(bd, 1, "1005")
            ' The track ID each issue shows (MsgBox), the second envelope kept under it by the reception.
            Dim ids = avisos.Textos.Select(Function(t) CLng(Text.RegularExpressions.Regex.Match(t, ": (\d+)").Groups(1).Value)).ToArray()
            Assert.Equal(2, ids.Length)
            ' The joined messages are the failure text, so a failing run shows what was received.
            Assert.True(ids(0) > 0 AndAlso ids(1) > ids(0), String.Join(" | ", avisos.Textos))
            Dim parametros = bd.Nuevo("ParametrosVen")
            ' Leer loads the parameters, among them the documents URL read next.
            parametros.Leer()
            Dim sobre As New Xml.XmlDocument
            ' The trailing separator makes "RecepcionSII/<id>.xml" resolve inside that folder
            ' instead of replacing its last segment. LocalPath turns the result back into a file
            ' path.
            sobre.Load(New Uri(New Uri(parametros.DteURL_Documentos & "\"), "RecepcionSII/" & ids(1) & ".xml").LocalPath)
            ' The envelope kept under the second ID holds invoice 1005.
            Assert.Equal("1005", sobre.GetElementsByTagName("Folio")(0).InnerText)
        End Using
    End Sub

    <Fact>
    Public Sub TuberiaLineasDTE_DosComprasDelMes_SuFacturaDeCompra46ConSusLineasYCOMPRAOKAContabilidad()
        EnSta(Sub()
                  Using bd As New BaseDemo(), avisos As New Dialogos()
                      Dim principal = bd.Formulario("FrmMenuPrincipal")
                      principal.GetType().Assembly.GetType("Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa").GetMethod("Actualizar").Invoke(Nothing, {"76123456"})
                      ' Accounting's pipe, which is told of each purchase invoice issued.
                      Dim respuestas As New Concurrent.ConcurrentQueue(Of String)
                      ' The pipe server runs on another thread, since the window's handler below
                      ' connects to it and waits for its reply.
                      Dim contabilidad = Threading.Tasks.Task.Run(Sub()
                                                                      For i = 1 To 2
                                                                          ' A new server instance per message. The loop serves
                                                                          ' exactly two connections, one for each line sent
                                                                          ' below, then ends the task.
                                                                          Using tuberia As New IO.Pipes.NamedPipeServerStream("Contabilidad - 76123456")
                                                                              tuberia.WaitForConnection()
                                                                              ' Each request line is queued in order, so the check
                                                                              ' below sees both.
                                                                              respuestas.Enqueue(New IO.StreamReader(tuberia).ReadLine())
                                                                              ' AutoFlush makes "OK" reach the client before the
                                                                              ' pipe is disposed.
                                                                              Call New IO.StreamWriter(tuberia) With {.AutoFlush = True}.WriteLine("OK")
                                                                          End Using
                                                                      Next
                                                                  End Sub)
                      ' What the pipe server hands the window for a line with DTE: the line, progress 2. Constant lines: a string
                      ' made here and stored in the (large, old) window was at times left stale by Mono's concurrent collector when it
                      ' moved the string, and a later collection crashed on it (the test host's domain unload); constants do not move.
                      For Each linea In {"DTE@COMPRA@2026@12@46@1@1", "DTE@COMPRA@2026@12@46@2@2"}
                          ' The handler reads the line from the msg field, so the field is set
                          ' before each call.
                          principal.GetType().GetField("msg", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(principal, linea)
                          ' Progress 2 is the case in which the handler treats msg as a DTE line.
                          principal.GetType().GetMethod("BackgroundWorker1_ProgressChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(principal, {Nothing, New ComponentModel.ProgressChangedEventArgs(2, Nothing)})
                      Next
                      ' Waits up to 10 s for both connections; on timeout, the captured messages
                      ' become the failure text.
                      Assert.True(contabilidad.Wait(10000), String.Join(" | ", avisos.Textos))
                      ' Each purchase invoice is answered with the same COMPRAOK line.
                      Assert.Equal({"RESP@VEN@COMPRAOK@@@@@@", "RESP@VEN@COMPRAOK@@@@@@"}, respuestas.ToArray())
                      ' The two lines differ only in their last two fields. They produce type-46
                      ' documents 1 and 2, each carrying its own item name.
                      Assert.Contains("<NmbItem>CHATARRA DE FIERRO</NmbItem>", Valor(bd, "SELECT xml FROM VenDte WHERE codsii = 46 AND numinv = 1"))
                      Assert.Contains("<NmbItem>LENA DE EUCALIPTO</NmbItem>", Valor(bd, "SELECT xml FROM VenDte WHERE codsii = 46 AND numinv = 2"))
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub ActualizarEstadoSii_EstadoDelSiiDeUnaFacturaEmitida_EnVenDteYLaGrilla()
        EnSta(Sub()
                  Using bd As New BaseDemo(), avisos As New Dialogos()
                      Emitir(bd, 1, "1004")
                      ' The state the update reads is placed in the production database's sales
                      ' table; VenDte stays unchanged until the button copies it.
                      bd.Ejecutar("INSERT INTO facturas.dbo.xmlventas_76123456 (tipo_sii, numdoc, estado_sii) VALUES (33, 1004, 3)")
                      Dim principal = bd.Formulario("FrmMenuPrincipal")
                      ' What the window's Load sets up for the grid: the session's classes and the check column.
                      For Each miembro In {"unusuario:Usuarios", "unEncabezado:ClsEncabezado", "ParametrosVen:ParametrosVen"}
                          principal.GetType().GetField(miembro.Split(":"c)(0), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).SetValue(principal, bd.Nuevo(miembro.Split(":"c)(1)))
                      Next
                      ' The window's check column is named "Sel" here, as the window's Load names
                      ' it.
                      principal.GetType().GetField("chek", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(principal).Name = "Sel"
                      ' The emitted-documents list must be loaded before the update button,
                      ' because the update works on the listed rows.
                      Pulsar(principal, "BtnDocumentosEmitidos")
                      Pulsar(principal, "btnActualizaEstadoDTEDoc")
                      ' State 3 from the production table has been written into VenDte.
                      Assert.Equal("3", Valor(bd, "SELECT estado_sii FROM VenDte WHERE codsii = 33 AND numinv = 1004"))
                      Dim fila = CType(Campo(principal, "DgvListaDoc").Rows, IEnumerable).Cast(Of Windows.Forms.DataGridViewRow)().Single(Function(f) f.Cells("numinv").Value.ToString() = "1004")
                      ' The grid row for 1004 shows the new state without a reload.
                      Assert.Equal("3", fila.Cells("estado_sii").Value.ToString())
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub AcuseRecibo_DocumentoRecibidoEnEspera_RegistradoPorElServicioYEnLaGrilla()
        EnSta(Sub()
                  Using bd As New BaseDemo(), avisos As New Dialogos()
                      FacturasGlobales(bd)
                      Servicio(bd, Sub(principal, cola)
                                       ' The contract and company IDs are set only for this test.
                                       bd.Variable("idContrato") = 1 : bd.Variable("idEmpresa") = 1
                                       Pulsar(principal, "btnDocumRecib")
                                       Dim fila = CType(Campo(principal, "dgvDocumRecib").Rows, IEnumerable).Cast(Of Windows.Forms.DataGridViewRow)().Single(Function(f) f.Cells("dgvDocumRecibFolio").Value.ToString() = "310")
                                       ' The checkbox marks the row that the acceptance processes.
                                       fila.Cells("CheckBoxAcuse").Value = True
                                       ' What "Aceptar" runs once its question is answered yes.
                                       Dim tarea As Threading.Tasks.Task = principal.GetType().GetMethod("AcuseDteAceptacion", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(principal, Nothing)
                                       Esperar(cola, Function() tarea.IsCompleted)
                                       ' The production purchases table records state 15 together
                                       ' with the reason text.
                                       Assert.Equal("15 Acepta Contenido del Documento", Valor(bd, "SELECT CONVERT(varchar, estado_sii) + ' ' + motivo_sii FROM facturas.dbo.xmlcompras_76123456 WHERE numdoc = 310"))
                                       Assert.Equal("15", fila.Cells("dgvDocumRecibEstadoSii").Value.ToString())
                                       ' No message may report documents left unacknowledged.
                                       Assert.DoesNotContain(avisos.Textos, Function(t) t.Contains("NO Acusados"))
                                   End Sub)
                  End Using
              End Sub)
    End Sub

    <Fact>
    Public Sub FoliosPorCaja_DosBoletasDeLaCaja_TomanSusRangosYElControlLosMuestra()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' With foliosCaja on, receipts take their folios from the desk's ranges in
            ' VenFoliosCaja.
            bd.Ejecutar("UPDATE venParametros SET foliosCaja = 1")
            ' Desk 1's seeded ranges are removed, so only the two ranges below apply.
            bd.Ejecutar("DELETE FROM VenFoliosCaja WHERE caja = 1")
            ' A one-folio range, 5001 to 5001, is used up by the first receipt.
            bd.Ejecutar("INSERT INTO VenFoliosCaja (sucursal, caja, codsii, folini, folfin) VALUES (1, 1, 39, 5001, 5001)")
            bd.Ejecutar("INSERT INTO VenFoliosCaja (sucursal, caja, codsii, folini, folfin) VALUES (1, 1, 39, 6001, 6100)")
            ' The first folio of the desk's first range, then, that one full, the start of the next.
            Assert.Equal({"5001", "6001"}, {Boleta(bd), Boleta(bd)})
            Dim frm = bd.Formulario("FrmControlFolio")
            frm.Listar()
            Dim filas = CType(Campo(frm, "DgvFoliosCaja").DataSource, Data.DataTable).Rows.Cast(Of Data.DataRow)().Select(Function(f) f("Caja") & ":" & f("Desde") & ":" & f("Usados") & ":" & f("Disponibles") & ":" & f("Proximo")).ToArray()
            ' The rows read as Caja:Desde:Usados:Disponibles:Proximo. The first range has 1 used
            ' and 0 available; the second has 6100 − 6001 + 1 − 1 = 99 available. Both show 6002
            ' as the desk's next folio, and desk 2's seeded range is untouched.
            Assert.Equal({"1:5001:1:0:6002", "1:6001:1:99:6002", "2:3501:0:500:3501"}, filas)
        End Using
    End Sub

    <Fact>
    Public Sub FoliosPorCaja_RangoDeLaCajaAgotado_NoSeEmite()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            bd.Ejecutar("UPDATE venParametros SET foliosCaja = 1")
            ' The demo receipts 3001 and 3002 fill it.
            bd.Ejecutar("UPDATE VenFoliosCaja SET folfin = 3002 WHERE caja = 1")
            ' An empty folio means the receipt was not issued.
            Assert.Equal("", Boleta(bd))
            ' No receipt above 3002 may have been written.
            Assert.Equal("0", Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE codsii = 39 AND numinv > 3002"))
        End Using
    End Sub

    ' A receipt of one hammer issued at the demo cash desk through FrmIngresoBoleta; its folio ("" when none).
    Private Shared Function Boleta(ByVal bd As BaseDemo) As String
        ' Printing spools into the temp folder.
        Environment.SetEnvironmentVariable("PRINTER_SPOOL_DIR", IO.Path.GetTempPath())
        ' Selects the printing mode for electronic receipts.
        bd.Variable("imp_bol_elec") = "BOLETAS"
        Dim frm = bd.Formulario("FrmIngresoBoleta")
        frm.GetType().Assembly.GetType("Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa").GetMethod("Actualizar").Invoke(Nothing, {"76123456"})
        frm.Show()
        ' One unit of article 0101001; the zero and the empty text are passed as every call here
        ' passes them.
        frm.AgregaLinea("0101001", 1D, 0D, "")
        ' folio starts as Nothing and is filled by EmitirBoleta, which takes it by reference.
        Dim folio As String = Nothing
        frm.EmitirBoleta(folio, "")
        ' Closed after each receipt, so the next call works on a fresh form.
        frm.Close()
        Return folio
    End Function

    ' The main window with the web service stand-in (stubs/ApiSync) on the demo database as urlApiSync, the
    ' download folder under the test's data; accion gets the window and the queue its clicks' continuations run from.
    Private Shared Sub Servicio(ByVal bd As BaseDemo, ByVal accion As Action(Of Object, ColaDeMensajes))
        ' CodeBase is a URI; LocalPath turns it into a file path before taking its folder.
        Dim raiz = IO.Path.GetDirectoryName(New Uri(GetType(DteTests).Assembly.CodeBase).LocalPath)
        ' Walks up parent folders until one holds "stubs". The loop ends only when such a folder
        ' is found.
        While Not IO.Directory.Exists(IO.Path.Combine(raiz, "stubs"))
            raiz = IO.Path.GetDirectoryName(raiz)
        End While
        ' Port 0 makes the OS pick a free port. The listener is stopped right away, so the service
        ' can bind that port.
        Dim sonda As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        sonda.Start()
        Dim puerto = CType(sonda.LocalEndpoint, Net.IPEndPoint).Port
        sonda.Stop()
        ' The service is started with dotnet, given the port and the test's database file. Its
        ' standard output is redirected so it can be read below.
        Using servicio = Process.Start(New ProcessStartInfo("dotnet", """" & IO.Path.Combine(raiz, "stubs", "ApiSync", "bin", "Debug", "ApiSync.dll") & """ --port " & puerto &
                                                   " --db """ & IO.Path.Combine(Datos(bd), "prixus_76123456.db") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Try
                ' Reading the first line blocks until the service prints it, so no request is sent
                ' before it is listening.
                Assert.StartsWith("listening on", servicio.StandardOutput.ReadLine())
                ' ExecuteCommand opens the folder through cmd, which the win32 stand-in gives.
                Environment.SetEnvironmentVariable("PATH", IO.Path.Combine(raiz, "stubs", "win32") & ":" & Environment.GetEnvironmentVariable("PATH"))
                ' Both APIs point at the same local service; the token is "demo".
                bd.Variable("urlApiSync") = "http://127.0.0.1:" & puerto
                bd.Variable("urlApiGestion") = "http://127.0.0.1:" & puerto
                bd.Variable("token") = "demo"
                bd.Variable("carpetaDte") = IO.Path.Combine(Datos(bd), "PrixusDTE")
                Dim principal = bd.Formulario("FrmMenuPrincipal")
                principal.GetType().Assembly.GetType("Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa").GetMethod("Actualizar").Invoke(Nothing, {"76123456"})
                ' The clicks' continuations run here, on this thread, as the window's message loop runs them.
                Dim cola As New ColaDeMensajes()
                ' Installed on this thread, so every continuation of the clicks waits in cola
                ' until Esperar runs it.
                Threading.SynchronizationContext.SetSynchronizationContext(cola)
                accion(principal, cola)
            Finally
                ' Kill runs in Finally, so the service ends even when an assertion in accion
                ' fails.
                servicio.Kill()
            End Try
        End Using
    End Sub

    ' Clicks the main window's button nombre as a click on it does (its OnClick); the button.
    Friend Shared Function Pulsar(ByVal principal As Object, ByVal nombre As String) As Object
        ' The button is read from the window's private field whose name is the control's name with
        ' a leading underscore.
        Dim boton = principal.GetType().GetField("_" & nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(principal)
        ' OnClick is protected and is invoked by reflection; it raises Click with its handlers, as
        ' a user's click does.
        boton.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(boton, {EventArgs.Empty})
        Return boton
    End Function

    ' Runs the posted continuations and the window's messages until listo holds (20 s at most).
    Private Shared Sub Esperar(ByVal cola As ColaDeMensajes, ByVal listo As Func(Of Boolean))
        ' The 20-second limit is measured from when the wait starts.
        Dim limite = Now.AddSeconds(20)
        While Not listo() AndAlso Now < limite
            Dim pendiente As Action = Nothing
            ' Runs at most one posted continuation per pass; when none is queued, it sleeps 50 ms
            ' instead of spinning.
            If cola.Pendientes.TryDequeue(pendiente) Then pendiente() Else Threading.Thread.Sleep(50)
            ' DoEvents handles the window's own messages between continuations.
            Windows.Forms.Application.DoEvents()
        End While
        ' Reaching the limit without listo holding fails the test here.
        Assert.True(listo())
    End Sub

    ' Today's download folder prefijo_<company rut>_<yyyyMMdd> under the test's DTE folder.
    Private Shared Function Carpeta(ByVal bd As BaseDemo, ByVal prefijo As String) As String
        ' For example, prefix "DteEmitidosBackup" gives DteEmitidosBackup_<company RUT>_<today as
        ' yyyyMMdd> under PrixusDTE.
        Return IO.Path.Combine(Datos(bd), "PrixusDTE", prefijo & "_76123456_" & Now.ToString("yyyyMMdd"))
    End Function

    ' The PDFs of invoices 1004 and 1005 in today's folder prefijo.
    Private Shared Sub Pdfs(ByVal bd As BaseDemo, ByVal prefijo As String)
        For Each folio In {"1004", "1005"}
            ' Each PDF is named "N°<folio>-33.pdf"; ReadAllBytes throws if the file is missing.
            Dim pdf = IO.File.ReadAllBytes(IO.Path.Combine(Carpeta(bd, prefijo), "N°" & folio & "-33.pdf"))
            ' Only the first four bytes, the PDF header, are checked.
            Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(pdf, 0, 4))
        Next
    End Sub

    Private Shared Function Datos(ByVal bd As BaseDemo) As String
        ' The test data folder is kept in BaseDemo's private field "datos", read by reflection.
        Return CStr(GetType(BaseDemo).GetField("datos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(bd))
    End Function

    ' FrmGeneradorCesion as btnCesionGenerar_Click creates it, for the invoices (SII 33) of these folios.
    Private Shared Function Cesion(ByVal bd As BaseDemo, ParamArray folios() As String) As Object
        ' "+" names the nested type. The instance Formulario returns is used only for its type.
        Dim formulario = bd.Formulario("FrmGeneradorCesion+IdentificacionDte").GetType()
        ' A List of the nested type, which is what the form's constructor takes.
        Dim lista = Activator.CreateInstance(GetType(List(Of )).MakeGenericType(formulario))
        For Each folio In folios
            Dim documento = Activator.CreateInstance(formulario)
            ' Properties are set late-bound; both take the values as text.
            documento.Codsii = "33" : documento.Numdoc = folio
            lista.Add(documento)
        Next
        ' DeclaringType is the form that encloses the nested type, built with the list as its only
        ' argument.
        Return Activator.CreateInstance(formulario.DeclaringType, {lista})
    End Function

    ' The invoicing databases (MdlVariables) on this stand-in, certification chosen as the demo's parameters
    ' choose it (ConexionFacturaGlobal reads the main window's ParametrosVen).
    Private Shared Sub FacturasGlobales(ByVal bd As BaseDemo)
        ' Both databases sit on the demo's server, with only the database name replaced.
        bd.Variable("cnxGlobalCertificacion") = bd.StrCon.Replace("Prixus_76123456", "facturasCert")
        bd.Variable("cnxGlobalProducion") = bd.StrCon.Replace("Prixus_76123456", "facturas")
        ' My.MyProject.Forms is non-public and shared, so it is read by reflection to reach the
        ' default main window.
        Dim formas = bd.Nuevo("Registro").GetType().Assembly.GetType("Sistema_de_Ventas.My.MyProject").GetProperty("Forms", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        ' ParametrosVen is set on the default instance, so the connection choice reads the demo's
        ' parameters.
        formas.FrmMenuPrincipal.ParametrosVen = bd.Nuevo("ParametrosVen")
    End Sub

    ' The main window of the demo company with Documentos Recibidos open from its ribbon button.
    Private Shared Function Recibidos(ByVal bd As BaseDemo) As Object
        FacturasGlobales(bd)
        Dim principal = bd.Formulario("FrmMenuPrincipal")
        principal.GetType().Assembly.GetType("Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa").GetMethod("Actualizar").Invoke(Nothing, {"76123456"})
        ' The button's click loads the received-documents grid.
        Pulsar(principal, "btnDocumRecib")
        Return principal
    End Function

    ' The signed XML stored in the column sql reads from the database of global conexion; each of its signatures checked.
    Private Shared Function Firmado(ByVal bd As BaseDemo, ByVal conexion As String, ByVal sql As String) As Xml.XmlDocument
        ' Whitespace is preserved, so the signatures are checked over the stored text unchanged.
        Dim xml As New Xml.XmlDocument With {.PreserveWhitespace = True}
        Using cn As New Data.SqlClient.SqlConnection(bd.Variable(conexion))
            cn.Open()
            ' The column is read as a byte array; the XML is parsed from those bytes.
            xml.Load(New IO.MemoryStream(CType(New Data.SqlClient.SqlCommand(sql, cn).ExecuteScalar(), Byte())))
        End Using
        ' Verificar fails the test on any signature that does not check.
        Verificar(xml)
        Return xml
    End Function

    ' Checks each signature of xml.
    Private Shared Sub Verificar(ByVal xml As Xml.XmlDocument)
        ' Only elements in the xmldsig namespace are checked. A document with no signatures passes
        ' without any assertion.
        For Each elemento As Xml.XmlElement In xml.GetElementsByTagName("Signature", "http://www.w3.org/2000/09/xmldsig#")
            ' SignedXml is built over the whole document, so references inside each signature
            ' resolve against it.
            Dim firma As New Security.Cryptography.Xml.SignedXml(xml)
            firma.LoadXml(elemento)
            ' CheckSignature with no arguments takes the key from the signature's own KeyInfo.
            Assert.True(firma.CheckSignature())
        Next
    End Sub

    ' A synchronization context that keeps what is posted to it for the test's own loop to run.
    Private NotInheritable Class ColaDeMensajes
        Inherits Threading.SynchronizationContext
        ''' <summary>
        ''' Shared between the posting threads and the test's loop, hence a concurrent queue.
        ''' </summary>
        Public ReadOnly Pendientes As New Concurrent.ConcurrentQueue(Of Action)
        Public Overrides Sub Post(d As Threading.SendOrPostCallback, state As Object)
            ' Post only queues the callback with its state, so nothing posted runs until Esperar
            ' dequeues it. Send is inherited and runs right away.
            Pendientes.Enqueue(Sub() d(state))
        End Sub
    End Class

    ' Runs accion on a single-threaded apartment, which the main window wants.
    Private Shared Sub EnSta(ByVal accion As Action)
        Dim fallo As Exception = Nothing
        ' An exception is caught inside the thread, because one left unhandled there would not
        ' reach the test.
        Dim hilo As New Threading.Thread(Sub()
                                             Try
                                                 accion()
                                             Catch ex As Exception
                                                 fallo = ex
                                             End Try
                                         End Sub)
        ' The apartment must be set before Start.
        hilo.SetApartmentState(Threading.ApartmentState.STA)
        hilo.Start()
        ' Join waits for accion to finish before checking for a failure.
        hilo.Join()
        ' Rethrown on the test thread. The message carries the inner exception's text and stack,
        ' and the original stays as InnerException.
        If fallo IsNot Nothing Then Throw New Exception(fallo.ToString(), fallo)
    End Sub

    ' A CAF file of type tipo, folios desde to hasta: the demo invoice CAF with its type and range changed.
    Private Shared Function Caf(ByVal bd As BaseDemo, ByVal tipo As Integer, ByVal desde As Long, ByVal hasta As Long) As String
        Dim texto As String
        Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            ' Takes the seeded invoice CAF (type 33) as its template, decoded as ISO-8859-1.
            texto = Text.Encoding.GetEncoding("ISO-8859-1").GetString(CType(New Data.SqlClient.SqlCommand("SELECT caf FROM VENcaf WHERE codsii = 33", cn).ExecuteScalar(), Byte()))
        End Using
        ' For example, tipo 39 with folios 1 to 50 turns "<TD>33</TD>" into "<TD>39</TD>" and
        ' "<D>1</D><H>99999</H>" into "<D>1</D><H>50</H>". Text that doesn't match exactly is left
        ' as it was.
        texto = texto.Replace("<TD>33</TD>", "<TD>" & tipo & "</TD>").Replace("<D>1</D><H>99999</H>", "<D>" & desde & "</D><H>" & hasta & "</H>")
        ' A new GUID in each file name keeps one call from overwriting another's file.
        Dim ruta = IO.Path.Combine(IO.Path.GetTempPath(), "CAF_" & tipo & "_" & Guid.NewGuid().ToString("N") & ".xml")
        ' Written back in the same encoding it was read with.
        IO.File.WriteAllText(ruta, texto, Text.Encoding.GetEncoding("ISO-8859-1"))
        Return ruta
    End Function

    ' A document of type coddoc (1 invoice, 4 receipt) of one hammer, saved and issued through FrmDocumentos.
    Friend Shared Sub Emitir(ByVal bd As BaseDemo, ByVal coddoc As Integer, ByVal folio As String)
        Dim frm = bd.Formulario("FrmDocumentos")
        ' The company data is refreshed for the demo RUT before the form is used.
        frm.GetType().Assembly.GetType("Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa").GetMethod("Actualizar").Invoke(Nothing, {"76123456"})
        frm.Tag = New String() {"1", Nothing, Nothing, Nothing}
        frm.Show()
        frm.Carga_tipo_doc(True)
        frm.NuevoDocumento()
        ' Coddoc is chosen after NuevoDocumento, which resets the form.
        Campo(frm, "Cmb_TipoDocto").SelectedValue = coddoc
        Campo(frm, "txtRutcte").Text = "77111222"
        frm.Consulta_Cte(False)
        frm.AgregarArticulo("0101001", 1D)
        ' The folio is typed in by hand, so each test picks its own number.
        Campo(frm, "txtNuminv").Text = folio
        ' Grabar saves the document and must succeed before the DTE is generated from it.
        Assert.True(frm.Grabar())
        ' The four False flags are passed the same way on every call in this file.
        Assert.True(frm.GenerarDTE(False, False, False, False))
        ' Closed after each document, so the next Emitir starts on a fresh form.
        frm.Close()
    End Sub

    ''' <summary>An export invoice (110) of two 0101001, saved and copied for the DTE writers; the lines they read.</summary>
    Private Shared Function Exportacion(ByVal bd As BaseDemo) As Windows.Forms.DataGridView
        Dim frm = bd.Formulario("FrmDocumentos")
        frm.Tag = New String() {"1", Nothing, Nothing, Nothing}
        frm.Show()
        frm.Carga_tipo_doc(True)
        frm.NuevoDocumento()
        ' Type 8 is the export document; the file LineaExportacion writes names it as SII type
        ' 110.
        Campo(frm, "Cmb_TipoDocto").SelectedValue = 8
        ' A different customer RUT from the domestic documents, the one used in the export file's
        ' name.
        Campo(frm, "txtRutcte").Text = "96555444"
        frm.Consulta_Cte(False)
        ' Quantity 2, which the discount test multiplies by the unit price.
        frm.AgregarArticulo("0101001", 2D)
        Campo(frm, "txtNuminv").Text = "1"
        Assert.True(frm.Grabar())
        ' copiar_datos fills the globals, including the detail grid returned next.
        Assert.True(frm.copiar_datos())
        Return bd.Variable("dgvdetalle_g")
    End Function

    ''' <summary>The first item record of the export file ClsAcepta writes from the copied document.</summary>
    Private Shared Function LineaExportacion(ByVal bd As BaseDemo) As String()
        Dim archivo = IO.Path.Combine(Datos(bd), "E96555444T110F1.txt")
        Dim escritor = bd.Formulario("ClsAcepta")
        escritor.errordte = New List(Of String)
        escritor.ArchivoExportacion(False, archivo)
        ' No recorded errors are allowed before the record is read, so its fields come from a
        ' complete file.
        Assert.Empty(escritor.errordte)
        ' The trailing '}' is trimmed from the first INT1 record before it is split on '|'.
        Return IO.File.ReadAllLines(archivo).First(Function(l) l.StartsWith("INT1|")).TrimEnd("}"c).Split("|"c)
    End Function

    Friend Shared Function Valor(ByVal bd As BaseDemo, ByVal sql As String) As String
        Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            ' Convert.ToString gives "" for a null or DBNull result, so an empty column compares
            ' as the empty string.
            Return Convert.ToString(New Data.SqlClient.SqlCommand(sql, cn).ExecuteScalar())
        End Using
    End Function

    Private Shared Function Campo(ByVal frm As Object, ByVal nombre As String) As Object
        ' The search covers nested containers; a missing control makes the (0) index throw.
        Return frm.Controls.Find(nombre, True)(0)
    End Function

End Class
