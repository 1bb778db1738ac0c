''' <summary>
''' FrmDocumentos as the ribbon opens it (Tag(0) 1 documents, 2 guides), driven through its own
''' members on the seeded demo database (BaseDemo, GrillasPuntoVentaTests.vb).
''' </summary>
Public Class DocumentosTests

    <Fact>
    Public Sub Factura_DosArticulos_TotalesConIvaGrabadaYEnLaGrillaDeDocumentos()
        ' Dialogos is created together with the database, so its timer closes any message box the
        ' steps raise and records its text. Both objects are disposed when the test ends.
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            Campo(frm, "txtRutcte").Text = "77111222"
            frm.Consulta_Cte(False)
            ' With 2 × 10000 + 4 × 2500 = 30000 net, 19% IVA is 5700 and the total is 35700. The
            ' boxes show these values without separators.
            frm.AgregarArticulo("0101001", 2D)
            frm.AgregarArticulo("0101002", 4D)
            Assert.Equal("30000", Campo(frm, "TxtNeto").Text)
            Assert.Equal("5700", Campo(frm, "TxtIva").Text)
            Assert.Equal("35700", Campo(frm, "TxtTotal").Text)
            ' the second line's analysis TERRENO and unit SERVICIOS, chosen in its line dialog (a double click on the line)
            avisos.Respuestas("FrmAdicional_LineaDetalle") = Sub(f)
                                                                 Campo(f, "CmbCodAna").SelectedValue = "2"
                                                                 Campo(f, "CmbCodUni").SelectedValue = 2
                                                                 f.Close()
                                                             End Sub
            ' The private handler is invoked with row index 1, the second line. The dialog it
            ' opens is handled by the Respuestas entry above, which sets both combos and closes
            ' it.
            frm.GetType().GetMethod("DgvDetalle_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, New Windows.Forms.DataGridViewCellEventArgs(0, 1)})

            ' A folio is typed before Grabar, which returns False when the document is rejected.
            Campo(frm, "txtNuminv").Text = "1004"
            Assert.True(frm.Grabar())
            frm.Close()
            ' each line with its analysis, its article's cost (Margen de Ventas) and its unit
            Assert.Equal("0|6000|2|1200|2", Valor(bd, "SELECT CAST(MIN(codana) AS varchar) + '|' + CAST(CAST(MAX(costo) AS int) AS varchar) + '|' + CAST(MAX(codana) AS varchar) + '|' + CAST(CAST(MIN(costo) AS int) AS varchar) + '|' + CAST(MAX(codcen) AS varchar) FROM venDetalle WHERE grudoc = 10 AND coddoc = 1 AND numinv = 1004"))

            ' Every key the listing reads is supplied. The two Date values become strings through
            ' implicit conversion as the dictionary is built, and the group is 10, where the
            ' invoice was saved.
            Dim filtro As New Dictionary(Of String, String) From {
                {"FecIni", Date.Now}, {"FecFin", Date.Now}, {"Rut", "0"}, {"GruDoc", "10"}, {"CodDoc", "0"}, {"Filtro", "1"},
                {"codloc", "0"}, {"FlgImp", "N"}, {"puntoventa", "0"}, {"codpag", "0"}, {"login", "*"},
                {"vendedor", "0"}, {"cajero", "0"}, {"unineg", ""}, {"contab", "-1"}, {"numdoc", ""},
                {"origen", "-1"}, {"muestraCompra", "0"}}
            ' Single fails the test if folio 1004 is missing from the listing or appears twice.
            Dim fila = CType(bd.Nuevo("ClsEncabezado").Lista_DocumentoS(filtro), Data.DataSet).Tables(0).Select("numinv = 1004").Single()
            Assert.Equal(35700D, Convert.ToDecimal(fila("total")))
        End Using
    End Sub

    <Fact>
    Public Sub DialogoDeUnaLinea_UnDescuentoEnMontoSobreElMaximoNoSeAplica()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            Campo(frm, "txtRutcte").Text = "77111222"
            frm.Consulta_Cte(False)
            frm.AgregarArticulo("0101001", 2D)
            ' The net of 20000 is two units at 10000 each.
            Assert.Equal("20000", Campo(frm, "TxtNeto").Text)
            ' the parameters allow 10% off a line; 10000 off its 20000 typed as an amount, then the amount box left
            frm.losParam.Max_desc_lineal = "10"
            ' (after the answering timer's tick, so that it answers the alert the amount may raise)
            Dim escrito = False
            ' This is captured while the dialog is still open, so it holds the net at the moment
            ' the amount box is left, not after the dialog has closed.
            Dim netoAlDejarElMonto = ""
            avisos.Respuestas("FrmAdicional_LineaDetalle") = Sub(f)
                                                                 ' Dialogos calls an answer on every tick while its
                                                                 ' dialog stays open, so this flag lets the typing
                                                                 ' happen only once.
                                                                 If escrito Then Return
                                                                 escrito = True
                                                                 f.BeginInvoke(New Action(
                                                                     Sub()
                                                                         Campo(f, "TxtMont_desc").Text = "10000"
                                                                         ' Both handlers are invoked by name, with a null
                                                                         ' sender and a fresh CancelEventArgs, in the order
                                                                         ' in which leaving the box raises them.
                                                                         For Each evento In {"TxtMont_desc_Validating", "TxtMont_desc_Validated"}
                                                                             f.GetType().GetMethod(evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {Nothing, New ComponentModel.CancelEventArgs()})
                                                                         Next
                                                                         netoAlDejarElMonto = Campo(frm, "TxtNeto").Text
                                                                         f.Close()
                                                                     End Sub))
                                                             End Sub
            frm.GetType().GetMethod("DgvDetalle_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, New Windows.Forms.DataGridViewCellEventArgs(0, 0)})
            ' At 10% of 20000 the allowed discount is 2000, and 10000 exceeds it. Dialogos
            ' collects the alert, and the net stays at 20000 both in the open dialog and after it
            ' closes.
            Assert.Contains(avisos.Textos, Function(t) t.Contains("Maximo descuento excedido"))
            Assert.Equal("20000", netoAlDejarElMonto)
            Assert.Equal("20000", Campo(frm, "TxtNeto").Text)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DialogoDeUnaLinea_SinTotalAceptaUnPorcentajeDeDescuento()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            Campo(frm, "txtRutcte").Text = "77111222"
            frm.Consulta_Cte(False)
            ' a line of quantity 0, its total 0; 5% typed in its dialog (10% allowed) and the box left
            frm.AgregarArticulo("0101001", 0D)
            frm.losParam.Max_desc_lineal = "10"
            Dim escrito = False
            ' An exception thrown inside the queued action would not reach the test's own code, so
            ' it is stored here and asserted once the dialog has closed.
            Dim fallo As Exception = Nothing
            avisos.Respuestas("FrmAdicional_LineaDetalle") = Sub(f)
                                                                 If escrito Then Return
                                                                 escrito = True
                                                                 f.BeginInvoke(New Action(
                                                                     Sub()
                                                                         Try
                                                                             Campo(f, "TxtPorc_desc").Text = "5"
                                                                             For Each evento In {"TxtPorc_desc_Validating", "TxtMont_desc_Validated"}
                                                                                 f.GetType().GetMethod(evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {Nothing, New ComponentModel.CancelEventArgs()})
                                                                             Next
                                                                         Catch ex As Exception
                                                                             fallo = ex
                                                                         End Try
                                                                         f.Close()
                                                                     End Sub))
                                                             End Sub
            frm.GetType().GetMethod("DgvDetalle_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, New Windows.Forms.DataGridViewCellEventArgs(0, 0)})
            ' With a line total of 0, the 5% leaves nothing to discount. The dialog must not
            ' throw, and the net stays at "0".
            Assert.Null(fallo)
            Assert.Equal("0", Campo(frm, "TxtNeto").Text)
            frm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Nuevo_TrasElDialogoDeUnaLinea_LaGrillaVaciaTomaLasLineasDelSiguiente()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            Dim grilla = Campo(frm, "DgvDetalle")
            Campo(frm, "txtRutcte").Text = "77111222"
            frm.Consulta_Cte(False)
            frm.AgregarArticulo("0101001", 2D)
            frm.AgregarArticulo("0101002", 4D)
            ' a double click on the second line's quantity: its second click opens the cell's edit, then the line's dialog
            grilla.CurrentCell = grilla.Rows(1).Cells("cantidad")
            ' BeginEdit(True) puts the quantity cell into edit mode with its text selected before
            ' the double-click handler runs, so the line dialog opens over a cell being edited.
            grilla.BeginEdit(True)
            frm.GetType().GetMethod("DgvDetalle_CellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, New Windows.Forms.DataGridViewCellEventArgs(grilla.CurrentCell.ColumnIndex, 1)})
            Campo(frm, "txtNuminv").Text = "1004"
            Assert.True(frm.Grabar())

            ' NuevoDocumento clears the form for the next document while the same grid object is
            ' reused, which is why grilla still refers to it.
            frm.NuevoDocumento()
            Campo(frm, "txtRutcte").Text = "77111222"
            frm.Consulta_Cte(False)
            frm.AgregarArticulo("0101002", 1D)
            frm.AgregarArticulo("0101001", 3D)
            ' the new lines shown, the current cell moved over them as Tab does
            grilla.CurrentCell = grilla.Rows(0).Cells("cantidad")
            grilla.CurrentCell = grilla.Rows(1).Cells("cantidad")
            Campo(frm, "txtNuminv").Text = "1005"
            Assert.True(frm.Grabar())
            ' each document with its own two lines (count and quantities)
            Assert.Equal("2|6", Valor(bd, "SELECT CAST(COUNT(*) AS varchar) + '|' + CAST(CAST(SUM(cantidad) AS int) AS varchar) FROM venDetalle WHERE grudoc = 10 AND coddoc = 1 AND numinv = 1004"))
            Assert.Equal("2|4", Valor(bd, "SELECT CAST(COUNT(*) AS varchar) + '|' + CAST(CAST(SUM(cantidad) AS int) AS varchar) FROM venDetalle WHERE grudoc = 10 AND coddoc = 1 AND numinv = 1005"))
        End Using
    End Sub

    <Fact>
    Public Sub DocumentoAbiertoDesdeLaGrilla_MuestraClienteLineasYTotales()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' As FrmMenuPrincipal.AbrirDocumentos abrirDocumento opens it: Tag (group type, coddoc, folio) and the group.
            Dim frm = bd.Formulario("FrmDocumentos")
            ' The group is set before Show, because loading uses it together with the Tag to find
            ' the document.
            frm.grupodocto = 10
            frm.Tag = New String() {"1", "1", "1002", Nothing, Nothing}
            frm.Show()
            Assert.Equal("DISTRIBUIDORA SUR S.A.", Campo(frm, "txtNomcte").Text)
            Assert.Equal(1, Campo(frm, "DgvDetalle").Rows.Count)
            ' The seeded document's single line totals 29750, shown without separators.
            Assert.Equal("29750", Campo(frm, "TxtTotal").Text)
            ' saved again, its line keeps its cost and its unit
            Assert.True(frm.Grabar())
            Assert.Equal("1200|1", Valor(bd, "SELECT CAST(CAST(costo AS int) AS varchar) + '|' + CAST(codcen AS varchar) FROM venDetalle WHERE grudoc = 10 AND coddoc = 1 AND numinv = 1002"))
            ' an issued one saved again stays issued
            frm.SetDocumento(33, 1001)
            Assert.True(frm.Grabar())
            Assert.Equal("S", Valor(bd, "SELECT flgimp FROM venEncabezado WHERE grudoc = 10 AND coddoc = 1 AND numinv = 1001"))
        End Using
    End Sub

    <Fact>
    Public Sub DocumentoEmitidoAbiertoDesdeLaGrilla_EmitirDteNoLoEmiteOtraVez()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = bd.Formulario("FrmDocumentos")
            frm.grupodocto = 10
            frm.Tag = New String() {"1", "1", "1001", Nothing, Nothing}
            frm.Show()
            ' Empresa loads the issuing company before BtnDte is clicked, because issuing reads
            ' the company data.
            Empresa(bd)
            Assert.Equal("Emitido", Campo(frm, "LblEstado").Text)
            Campo(frm, "BtnDte").PerformClick()
            ' No VenDte row is written for 1001. Instead, the message saying the folio was already
            ' issued is collected.
            Assert.Equal("0", Valor(bd, "SELECT COUNT(*) FROM VenDte WHERE codsii = 33 AND numinv = 1001"))
            Assert.Contains(avisos.Textos, Function(t) t.Contains("N° 1001 ya fue emitido"))
        End Using
    End Sub

    <Fact>
    Public Sub DocumentoAbiertoPorElMenu_LaCotizacionQueSeAbreDespuesEsNueva()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    ' Quote 102 was the last folio opened; then invoice 1001 is opened as the grids and the viewer open it.
                    bd.Variable("folio") = "102"
                    Dim menu = bd.Formulario("FrmMenuPrincipal")
                    menu.abrirDocumento("1", "10", "1001")
                    Dim cotizacion = bd.Formulario("FrmCotizacion")
                    cotizacion.Show()
                    ' The empty folio shows that the new quote did not pick up the folio variable
                    ' left at 102.
                    Assert.Equal("", Campo(cotizacion, "txtNuminv").Text)
                    cotizacion.Close()
                    ' Indexing OpenForms by name returns the document window that abrirDocumento
                    ' opened, which is then closed.
                    Windows.Forms.Application.OpenForms("FrmDocumentos").Close()
                    menu.Dispose()
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub DocumentoYGuiaAbiertosPorElMenu_ElDocumentoSeReabreEnSuVentana()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            GrillasDocumentosTests.EnHiloSta(
                Sub()
                    Dim menu = bd.Formulario("FrmMenuPrincipal")
                    menu.abrirDocumento("1", "10", "1001")
                    menu.abrirDocumento("1", "50", "2002")
                    ' Opening invoice 1001 a second time reuses its window. Two windows remain:
                    ' one for the invoice in group 10 and one for guide 2002 in group 50.
                    menu.abrirDocumento("1", "10", "1001")
                    Dim ventanas = Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Where(Function(f) f.Name = "FrmDocumentos").ToList()
                    Assert.Equal(2, ventanas.Count)
                    ventanas.ForEach(Sub(f) f.Close())
                    menu.Dispose()
                End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub FacturaElectronica_DteEscritoFirmadoGuardadoEImpresoConElTimbreDeSuTed()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            Empresa(bd)
            Factura(frm, "1004")
            ' The assertion message joins every dialog text that Dialogos collected, so a refused
            ' issue shows why it was refused.
            Assert.True(frm.GenerarDTE(True, False, False, False), String.Join(" | ", avisos.Textos))

            ' Dte reads the stored XML with its whitespace kept, which Firmado needs for the
            ' signature to verify.
            Dim xml = Dte(bd, 33, 1004)
            Assert.True(Firmado(xml))
            ' The DTE carries the form's 35700 as its total and one Detalle per document line.
            Assert.Equal("35700", xml.GetElementsByTagName("MntTotal")(0).InnerText)
            Assert.Equal(2, xml.GetElementsByTagName("Detalle").Count)
            Assert.Equal("S", Valor(bd, "SELECT flgimp FROM venEncabezado WHERE grudoc = 10 AND coddoc = 1 AND numinv = 1004"))

            ' The picture on the preview's page, read back as a PDF417 bar code.
            Dim visor As Object = Windows.Forms.Application.OpenForms("FrmVisorStimulsoft").Controls.Find("StiViewerControl1", True)(0)
            ' The rendered pages must hold exactly one image component, the printed stamp. Single
            ' fails if there are none or several.
            Dim imagen = CType(visor.Report.RenderedPages, IEnumerable).Cast(Of Object)().SelectMany(Function(p) CType(p.Components, IEnumerable).Cast(Of Object)()).Single(Function(c) c.GetType().Name = "StiImage").Image
            ' zxing.dll is loaded from the folder of the program's assembly, and its reader is
            ' created and called late-bound, with no compile-time reference.
            Dim zxing = Reflection.Assembly.LoadFrom(Path.Combine(Path.GetDirectoryName(frm.GetType().Assembly.Location), "zxing.dll"))
            Dim timbre As String = Activator.CreateInstance(zxing.GetType("ZXing.BarcodeReader")).Decode(imagen).Text
            ' The decoded stamp begins with the issuer that Empresa loaded, then the document type
            ' and the folio.
            Assert.StartsWith("<TED version=""1.0""><DD><RE>76123456-0</RE><TD>33</TD><F>1004</F>", timbre)
        End Using
    End Sub

    <Fact>
    Public Sub NotaCredito_ReferenciaLaFacturaAcreditaUnaLineaYDejaSuSaldo()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            Empresa(bd)
            Factura(frm, "1004")
            frm.NuevoDocumento()
            ' The new document is switched to type 3, whose DTE is later read back under codsii
            ' 61.
            Campo(frm, "Cmb_TipoDocto").SelectedValue = 3
            Campo(frm, "txtRutcte").Text = "77111222"
            frm.Consulta_Cte(False)
            ' The reference row holds the referenced type, its folio and today's date in
            ' dd-MM-yyyy form.
            Campo(frm, "DgvReferencias").Rows.Add("33", "1004", Date.Today.ToString("dd-MM-yyyy"))
            Campo(frm, "CmbMotivo").SelectedIndex = 2
            Dim lineas = SaldoLineas(bd, "1004")
            ' Only the first line is credited, 1 of the 2 units invoiced. ConstruirLineasNC is
            ' shared, so InvokeMember gets a null target.
            lineas.Rows(0)("cantidadNC") = 1D
            frm.AgregarLineasNC(Ayuda(bd).InvokeMember("ConstruirLineasNC", Reflection.BindingFlags.InvokeMethod, Nothing, Nothing, {lineas}))
            ' One unit at 10000 net plus 19% IVA gives 11900.
            Assert.Equal("11900", Campo(frm, "TxtTotal").Text)
            Campo(frm, "txtNuminv").Text = "1"
            Assert.True(frm.Grabar())
            Assert.True(frm.GenerarDTE(False, False, False, False), String.Join(" | ", avisos.Textos))

            Dim xml = Dte(bd, 61, 1)
            Assert.Equal("33", xml.GetElementsByTagName("TpoDocRef")(0).InnerText)
            Assert.Equal("1004", xml.GetElementsByTagName("FolioRef")(0).InnerText)
            ' Index 2 of the reason combo is written as code 3 together with its reason text. The
            ' null-conditional reads yield an empty part instead of throwing if either element is
            ' missing.
            Assert.Equal("3 CORRIGE MONTOS", xml.GetElementsByTagName("CodRef")(0)?.InnerText & " " & xml.GetElementsByTagName("RazonRef")(0)?.InnerText)
            Assert.Equal("11900", xml.GetElementsByTagName("MntTotal")(0).InnerText)
            ' The first line's remaining quantity after the credit is 2 − 1 = 1.
            Assert.Equal(1D, Convert.ToDecimal(SaldoLineas(bd, "1004").Select("codbus = '0101001'").Single()("saldoCantidad")))
        End Using
    End Sub

    <Fact>
    Public Sub NotaCredito_DosDeTresLineasMarcadasConClic_AgregarHabilitadoAlPrimero()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            Campo(frm, "txtNuminv").Text = "1004"
            Campo(frm, "txtRutcte").Text = "77111222"
            frm.Consulta_Cte(False)
            ' Three lines of quantity 1, with the second article twice, make the dialog list three
            ' lines.
            For Each codigo In {"0101001", "0101002", "0101002"}
                frm.AgregarArticulo(codigo, 1D)
            Next
            Assert.True(frm.Grabar())
            frm.NuevoDocumento()
            Campo(frm, "Cmb_TipoDocto").SelectedValue = 3
            Campo(frm, "txtRutcte").Text = "77111222"
            frm.Consulta_Cte(False)
            Campo(frm, "DgvReferencias").Rows.Add("33", "1004", Date.Today.ToString("dd-MM-yyyy"))
            ' In the lines' dialog: a click on the first line's box, then on the third's, then Agregar.
            Dim alPrimero As String = Nothing
            avisos.Respuestas("AyuSeleccionLineasNC") =
                Sub(ayuda)
                    GrillasDocumentosTests.Clic(Campo(ayuda, "dgvLineas"), "Sel", 0)
                    ' The counter and the Agregar button are read after the first click, showing
                    ' that one checked line already enables adding.
                    alPrimero = Campo(ayuda, "lblContador").Text & " " & Campo(ayuda, "btnAgregar").Enabled
                    GrillasDocumentosTests.Clic(Campo(ayuda, "dgvLineas"), "Sel", 2)
                    Campo(ayuda, "btnAgregar").PerformClick()
                End Sub
            ' The tab that holds BtnLineasNC is brought forward first, so the button is showing
            ' when it is clicked.
            Campo(frm, "TabControl1").SelectedIndex = 1
            Campo(frm, "BtnLineasNC").PerformClick()
            Assert.Equal("1 de 3 líneas seleccionadas True", alPrimero)
            Assert.Equal(2, Campo(frm, "DgvDetalle").Rows.Count)
            Assert.Equal("14875", Campo(frm, "TxtTotal").Text)
        End Using
    End Sub

    <Fact>
    Public Sub GuiaDespacho_DesdeBtnGuias_GrabadaEnElGrupoDeGuias()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "2")
            ' Mode "2" opens the form on group 50, the guides group.
            Assert.Equal("50", Campo(frm, "Cmb_TipoDoctoGrupo").Text)
            Factura(frm, "2004")
            ' The guide that Factura saved sits in group 50 with codsii 52, and its two lines are
            ' filed under the same group.
            Assert.Equal("52", Valor(bd, "SELECT codsii FROM venEncabezado WHERE grudoc = 50 AND coddoc = 1 AND numinv = 2004"))
            Assert.Equal("2", Valor(bd, "SELECT COUNT(*) FROM venDetalle WHERE grudoc = 50 AND numinv = 2004"))
        End Using
    End Sub

    <Fact>
    Public Sub DocumentoSinCliente_RechazadoSinGrabar()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            frm.AgregarArticulo("0101001", 1D)
            Campo(frm, "txtNuminv").Text = "1004"
            ' Without a customer, Grabar returns False after exactly one message and writes no
            ' header.
            Assert.False(frm.Grabar())
            Assert.Single(avisos.Textos)
            Assert.Equal("0", Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10 AND coddoc = 1 AND numinv = 1004"))
        End Using
    End Sub

    <Fact>
    Public Sub DteMasivo_DosDocumentosGrabados_EscribeSusDteYRechazaUnoSinGrabar()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            Empresa(bd)
            Factura(frm, "1004")
            frm.Close()
            ' As FrmMenuPrincipal.GeneraDte GeneraDTEMasivo drives it: hidden, mode 1, no messages of its own.
            Dim oculto = bd.Formulario("FrmDocumentos")
            ' With opacity 0 the form never appears while Show runs its load, and Hide then leaves
            ' it loaded but hidden. visiblefrom is cleared before Show so that loading already
            ' sees it.
            oculto.Opacity = 0
            ' A six-element Tag holding only mode "1", the shape the bulk issue passes.
            oculto.Tag = New String() {"1", Nothing, Nothing, Nothing, Nothing, Nothing}
            oculto.visiblefrom = False
            oculto.Show()
            oculto.Hide()
            ' Folio 1002 is a seeded invoice and 1004 was just saved. 1999 was never saved, so its
            ' issue returns False.
            Assert.True(oculto.DteMasivo(33, 1002), String.Join(" | ", avisos.Textos))
            Assert.True(oculto.DteMasivo(33, 1004), String.Join(" | ", avisos.Textos))
            Assert.False(oculto.DteMasivo(33, 1999))

            Dim xml = Dte(bd, 33, 1002)
            Assert.Equal("29750", xml.GetElementsByTagName("MntTotal")(0).InnerText)
            ' There is exactly one DTE row for each of the two folios issued above, so the refused
            ' 1999 added none.
            Assert.Equal("2", Valor(bd, "SELECT COUNT(*) FROM VenDte WHERE codsii = 33 AND numinv IN (1002, 1004)"))
        End Using
    End Sub

    <Fact>
    Public Sub DteMasivo_DocumentoYaEmitido_NoLoEmiteOtraVez()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            Empresa(bd)
            Factura(frm, "1004")
            Assert.True(frm.GenerarDTE(False, False, False, False), String.Join(" | ", avisos.Textos))
            ' The stored XML is kept so the test can prove that the refused second issue leaves it
            ' unchanged.
            Dim xml = Valor(bd, "SELECT xml FROM VenDte WHERE codsii = 33 AND numinv = 1004")
            ' a stale Documentos por Emitir list still offers it to the bulk issue
            Assert.False(frm.DteMasivo(33, 1004))
            Assert.Contains(avisos.Textos, Function(t) t.Contains("N° 1004 ya fue emitido"))
            Assert.Equal(xml, Valor(bd, "SELECT xml FROM VenDte WHERE codsii = 33 AND numinv = 1004"))
        End Using
    End Sub

    <Fact>
    Public Sub FacturaEnPapel_ImpresaConElInforme027SinDte()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            ' Type 5 is issued on paper, so GenerarDTE returns False for it, while Imprimir still
            ' prints it.
            Campo(frm, "Cmb_TipoDocto").SelectedValue = 5
            Factura(frm, "1")
            Assert.False(frm.GenerarDTE(False, False, False, False))
            Assert.True(frm.Imprimir(), String.Join(" | ", avisos.Textos))

            Dim textos = TextosDelVisor()
            Assert.Contains(textos, Function(t) t.Contains("FERRETERIA LOS ANDES"))
            ' Texts that the report prints on their own are matched whole. Those printed inside
            ' longer texts are matched with Contains.
            Assert.Contains("77111222 - 6", textos)
            Assert.Contains("SANTIAGO", textos)
            Assert.Contains(textos, Function(t) t.Contains("MARTILLO CARPINTERO"))
            Assert.Contains("UN", textos)
            ' Printing marks the paper invoice as printed, with flgimp "S".
            Assert.Equal("S", Valor(bd, "SELECT flgimp FROM venEncabezado WHERE grudoc = 10 AND coddoc = 5 AND numinv = 1"))
        End Using
    End Sub

    <Fact>
    Public Sub FacturaElectronica_ImpresaConSuPlantillaDeVenFormatos()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            Factura(frm, "1004")
            Assert.True(frm.Imprimir(), String.Join(" | ", avisos.Textos))

            Assert.Contains(TextosDelVisor(), Function(t) t.Contains("MARTILLO CARPINTERO"))
            ' Assert.Empty shows that printing raised no message of any kind.
            Assert.Empty(avisos.Textos)
        End Using
    End Sub

    <Fact>
    Public Sub FacturaElectronica_ImpresaDirectoEnLaImpresoraDeDocumentos()
        ' A new folder under the temp path receives the job file, so no earlier run's file can
        ' satisfy the check.
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "spool-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        ' The ini that dirini will point to holds a single section with one key, MODALIDAD=2.
        IO.File.WriteAllText(IO.Path.Combine(carpeta, "config.ini"), "[DTE_PELDAREX]" & vbLf & "MODALIDAD=2" & vbLf)
        ' The print server is started before the form, so CUPS_SERVER is already set when the
        ' program prints.
        Using bd As New BaseDemo(), avisos As New Dialogos(), servidor As New ServidorImpresion(carpeta, "DOCUMENTOS")
            ' The program's dirini is saved and restored in Finally, so later tests see the
            ' original path even if printing throws.
            Dim dirini = bd.Variable("dirini")
            bd.Variable("dirini") = IO.Path.Combine(carpeta, "config.ini")
            bd.Variable("imp_doc_elec") = "DOCUMENTOS"
            Try
                Dim frm = Abrir(bd, "1")
                Factura(frm, "1004")
                Assert.True(frm.Imprimir(), String.Join(" | ", avisos.Textos))
            Finally
                bd.Variable("dirini") = dirini
            End Try
            ' The job file for the DOCUMENTOS printer begins with %!PS, so the invoice went
            ' straight to that printer as PostScript.
            Assert.StartsWith("%!PS", IO.File.ReadAllText(IO.Path.Combine(carpeta, "DOCUMENTOS.prn")))
            Assert.Empty(avisos.Textos)
        End Using
    End Sub

    <Fact>
    Public Sub VariasBodegas_LineaDeLaBodegaElegidaYSinLineaAlCancelar()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' With multiBodegas on and a second warehouse, adding an article opens the warehouse
            ' dialog first.
            bd.Ejecutar("UPDATE PvtParametros SET multiBodegas = 1")
            bd.Ejecutar("INSERT INTO InvBodega (codbod, nombod, tipo, codSuc) VALUES (2, 'BODEGA SUR', 1, 1)")
            Dim frm = Abrir(bd, "1")
            frm.AgregarArticulo("0101001", 1D)
            ' With no answer registered yet, Dialogos just closes the warehouse dialog, and no
            ' line is added.
            Assert.Equal(0, Campo(frm, "DgvDetalle").Rows.Count)

            ' The answer picks index 1 and accepts, and the saved lines then carry codbod 2.
            avisos.Respuestas("FrmSeleccionarBodegaMulti") = Sub(f)
                                                                 Campo(f, "CmbBodega").SelectedIndex = 1
                                                                 Campo(f, "ButtonAceptar").PerformClick()
                                                             End Sub
            Factura(frm, "1004")
            Assert.Equal("2", Valor(bd, "SELECT MIN(codbod) FROM venDetalle WHERE grudoc = 10 AND coddoc = 1 AND numinv = 1004"))
        End Using
    End Sub

    <Fact>
    Public Sub Lotes_LaFacturaSacaDelPrimeroEnVencerNoDuplicaAlRegrabarYDevuelveAlEliminar()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' The inserted 3-unit lot of article 0101002 is listed first, so the starting balances
            ' read 3|70. The invoice's 4 units take all 3 from it and 1 from the next lot, which
            ' leaves 0|69.
            bd.Ejecutar("INSERT INTO invDetalleLotes (tipo, codbus, lote, fechaVencimiento, cantidad, codDoc, numDoc) VALUES (1, '0101002', 'L-2026-00', '2027-01-31', 3, 1, 2)")
            Dim frm = Abrir(bd, "1")
            Factura(frm, "1004")
            ' Saving again must not draw more stock, so the invoice's outgoing lot rows still sum
            ' to 4.
            Assert.True(frm.Grabar())
            Assert.Equal("0|69", SaldosLotes(bd))
            Assert.Equal("4", Valor(bd, "SELECT SUM(cantidad) FROM invDetalleLotes WHERE tipo = 2 AND codDoc = 33 AND numDoc = 1004"))

            ' Deleting the invoice returns its 4 units, and the balances go back to 3|70.
            Assert.True(frm.Eliminar())
            Assert.Equal("3|70", SaldosLotes(bd))
        End Using
    End Sub

    <Fact>
    Public Sub FacturaExportacion_DatosDeExportacionGrabadosConElDocumentoYLeidosParaSuDte()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim frm = Abrir(bd, "1")
            Empresa(bd)
            ' The export data button is disabled until type 8 is chosen on the tab selected next.
            Assert.False(Campo(frm, "BtnDatosExportacion").Enabled)
            Campo(frm, "Cmb_TipoDocto").SelectedValue = 8
            Campo(frm, "TabControl1").SelectedIndex = 4
            ' The click returns with DatosExportacion still open, so the window is found by name
            ' in OpenForms and filled directly.
            Campo(frm, "BtnDatosExportacion").PerformClick()
            Dim datos = Windows.Forms.Application.OpenForms("DatosExportacion")
            Campo(datos, "CmbCodClauVenta").SelectedValue = 5
            Campo(datos, "TxtMarcas").Text = "FX-1"
            Campo(datos, "TxtNombCiaTransp").Text = "NAVIERA SUR"
            datos.Close()
            ' The values entered before the window closed are saved with the document, under
            ' codsii 110 and folio 1.
            Factura(frm, "1")
            Assert.Equal("5|FX-1", Valor(bd, "SELECT CONVERT(varchar, CodClauVenta) + '|' + Marcas FROM VenExportacionDatos WHERE codsii = 110 AND numinv = 1"))

            Assert.True(frm.GenerarDTE(False, False, False, False), String.Join(" | ", avisos.Textos))
            Dim xml = Dte(bd, 110, 1)
            Assert.True(Firmado(xml))
            ' The signed DTE's document element opens with an Exportaciones element rather than
            ' the invoice's.
            Assert.Equal("Exportaciones", xml.DocumentElement.FirstChild.LocalName)
            Assert.Equal("5|FX-1|NAVIERA SUR", xml.GetElementsByTagName("CodClauVenta")(0).InnerText & "|" & xml.GetElementsByTagName("Marcas")(0).InnerText &
                         "|" & xml.GetElementsByTagName("NomCiaTransp")(0)?.InnerText)
            ' The total is 30000, the net of the two lines with no IVA added.
            Assert.Equal("30000", xml.GetElementsByTagName("MntTotal")(0).InnerText)
            Assert.Equal(2, xml.GetElementsByTagName("Detalle").Count)
        End Using
    End Sub

    <Fact>
    Public Sub Linea_AlPrecioDeLaListaElegida()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' List 2 prices the article at 8000 net and 9520 gross.
            bd.Ejecutar("INSERT INTO venListaEncabezadoRango (codlis, nomlis) VALUES (2, 'LISTA MAYORISTA')")
            bd.Ejecutar("INSERT INTO venListaDetalleRango (codlis, codbus, valor1, valorBruto1) VALUES (2, '0101001', 8000, 9520)")
            Dim frm = Abrir(bd, "1")
            Campo(frm, "CmbCodlis").SelectedValue = 2
            frm.AgregarArticulo("0101001", 1D)
            Assert.Equal("8000", Campo(frm, "TxtNeto").Text)
            ' A receipt keyed here is priced with VAT, which its totals take out again.
            frm.NuevoDocumento()
            Campo(frm, "Cmb_TipoDocto").SelectedValue = 4
            Campo(frm, "CmbCodlis").SelectedValue = 2
            frm.AgregarArticulo("0101001", 1D)
            ' The receipt takes the gross 9520, and its totals split it as 9520 / 1.19 = 8000 net
            ' plus 1520 IVA.
            Assert.Equal("8000|1520|9520", Campo(frm, "TxtNeto").Text & "|" & Campo(frm, "TxtIva").Text & "|" & Campo(frm, "TxtTotal").Text)
        End Using
    End Sub

    <Fact>
    Public Sub TipoDeDocumento_AgregadoYEditadoEnFrmMDocumentos_LoOfreceFrmDocumentos()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim cfg = bd.Formulario("FrmMDocumentos")
            cfg.Show()
            Campo(cfg, "TxtCoddoc").Text = "6"
            Campo(cfg, "TxtNomdoc").Text = "Nota de debito"
            Campo(cfg, "TxtCodsii").Text = "56"
            ' The first Grabar adds type 6, and the second, with the same code, only renames it.
            Assert.True(cfg.Grabar())
            Campo(cfg, "TxtNomdoc").Text = "Nota de debito electronica"
            Assert.True(cfg.Grabar())
            cfg.Close()

            Dim frm = Abrir(bd, "1")
            Campo(frm, "Cmb_TipoDocto").SelectedValue = 6
            ' The documents form shows the name in uppercase and reads the code 56 from its
            ' document data.
            Assert.Equal("NOTA DE DEBITO ELECTRONICA", Campo(frm, "Cmb_TipoDocto").Text)
            Assert.Equal("56", frm.Documentos.CodSII)
        End Using
    End Sub

    <Fact>
    Public Sub TiposDeDocumento_LaAyudaBuscaPorNombreDentroDelGrupo()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' The help filters its list by the group held in the grupodoc variable.
            bd.Variable("grupodoc") = "10"
            Dim ayuda = bd.Formulario("ayuMDoctos")
            ayuda.Show()
            Dim grilla As Windows.Forms.DataGridView = Campo(ayuda, "dgvAyuda")
            Dim metodo = Function(nombre As String) ayuda.GetType().GetMethod(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' BOLETA typed over the name column and searched with Enter, as FrmMDocumentos' Buscar offers it
            grilla.CurrentCell = grilla.Rows(0).Cells(1)
            ' A key pressed over the grid, with the name column current, starts the search.
            ' txtBuscar is then given the full text, and Enter (character 13) runs it.
            metodo("dgvAyuda_KeyPress").Invoke(ayuda, {grilla, New Windows.Forms.KeyPressEventArgs("B"c)})
            Campo(ayuda, "txtBuscar").Text = "BOLETA"
            metodo("txtBuscar_KeyPress").Invoke(ayuda, {Nothing, New Windows.Forms.KeyPressEventArgs(ChrW(13))})
            ' Both documents of group 10 whose names contain BOLETA are listed, in this order.
            Assert.Equal("BOLETA ELECTRONICA|BOLETA", String.Join("|", grilla.Rows.Cast(Of Windows.Forms.DataGridViewRow)().Select(Function(r) CStr(r.Cells("nomdoc").Value))))
            Assert.Empty(avisos.Textos)
            ayuda.Close()
        End Using
    End Sub

    ' The balances of the demo screwdriver's lots, the first to expire first.
    Private Shared Function SaldosLotes(ByVal bd As BaseDemo) As String
        Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
            Dim lotes As New Data.DataTable
            ' Fill opens and closes the connection itself. Each balance is formatted to whole
            ' units for the comparison.
            Call New Data.SqlClient.SqlDataAdapter("EXEC sp_invLotesSeries '0101002'", cn).Fill(lotes)
            Return String.Join("|", lotes.Rows.Cast(Of Data.DataRow)().Select(Function(r) Convert.ToDecimal(r("saldo")).ToString("0")))
        End Using
    End Function

    ' The texts of the pages the report viewer (FrmVisorStimulsoft) shows.
    Private Shared Function TextosDelVisor() As List(Of String)
        Dim visor = Windows.Forms.Application.OpenForms("FrmVisorStimulsoft")
        Dim textos As New List(Of String)
        ' Controls.Find also searches nested controls, and the first match is taken. A missing
        ' viewer makes the index throw.
        Dim visorControl As Object = visor.Controls.Find("StiViewerControl1", True)(0)
        For Each pagina In visorControl.Report.RenderedPages
            For Each componente In pagina.Components
                ' Only components that expose a Text property are kept, so components without one
                ' are skipped.
                If componente.GetType().GetProperty("Text") IsNot Nothing Then textos.Add(Convert.ToString(componente.Text))
            Next
        Next
        Return textos
    End Function

    ' The lines of invoice folio with what credit notes left of them, as AyuSeleccionLineasNC lists them.
    Private Shared Function SaldoLineas(ByVal bd As BaseDemo, ByVal folio As String) As Data.DataTable
        ' SaldosReferenciaNC returns what credit notes have already taken from the invoice. The
        ' shared ObtenerLineasConSaldo then combines that with the invoice's lines into the table
        ' the help shows.
        Dim acreditado = bd.Nuevo("ClsEncabezado").SaldosReferenciaNC(33L, folio).Tables(0)
        Return Ayuda(bd).InvokeMember("ObtenerLineasConSaldo", Reflection.BindingFlags.InvokeMethod, Nothing, Nothing, {1, 10, CLng(folio), acreditado})
    End Function

    Private Shared Function Ayuda(ByVal bd As BaseDemo) As Type
        ' The help's type is looked up in the program's assembly, which is reached through an
        ' instance that BaseDemo builds.
        Return bd.Nuevo("Registro").GetType().Assembly.GetType("Sistema_de_Ventas.AyuSeleccionLineasNC")
    End Function

    ' The demo invoice: client 77111222, two hammers and four screwdrivers, saved under folio.
    Private Shared Sub Factura(ByVal frm As Object, ByVal folio As String)
        Campo(frm, "txtRutcte").Text = "77111222"
        ' Consulta_Cte loads the customer typed into the box before any line is added.
        frm.Consulta_Cte(False)
        frm.AgregarArticulo("0101001", 2D)
        frm.AgregarArticulo("0101002", 4D)
        Campo(frm, "txtNuminv").Text = folio
        ' The test fails at once if the save is refused.
        Assert.True(frm.Grabar())
    End Sub

    ' The issuing company as the start-up loads it (My.DTE mdlEmpresa.Actualizar).
    Private Shared Sub Empresa(ByVal bd As BaseDemo)
        bd.Nuevo("Registro").GetType().Assembly _
            .GetType("Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa").GetMethod("Actualizar").Invoke(Nothing, {"76123456"})
    End Sub

    ' The DTE stored for codsii and folio (VenDte), as signed.
    Private Shared Function Dte(ByVal bd As BaseDemo, ByVal codsii As Integer, ByVal folio As Long) As Xml.XmlDocument
        ' PreserveWhitespace keeps the XML exactly as stored, since any change in whitespace
        ' alters the digests that CheckSignature recomputes.
        Dim xml As New Xml.XmlDocument With {.PreserveWhitespace = True}
        ' When no row matches, Valor returns "" and LoadXml throws on it, failing the test.
        xml.LoadXml(Valor(bd, "SELECT xml FROM VenDte WHERE codsii = " & codsii & " AND numinv = " & folio))
        Return xml
    End Function

    ' Whether the DTE's signature verifies.
    Private Shared Function Firmado(ByVal xml As Xml.XmlDocument) As Boolean
        Dim firma As New Security.Cryptography.Xml.SignedXml(xml)
        ' The first Signature element in the XML digital signature namespace is loaded.
        ' CheckSignature with no argument uses the key carried in the signature's KeyInfo.
        firma.LoadXml(CType(xml.GetElementsByTagName("Signature", "http://www.w3.org/2000/09/xmldsig#")(0), Xml.XmlElement))
        Return firma.CheckSignature()
    End Function

    Friend Shared Function Valor(ByVal bd As BaseDemo, ByVal sql As String) As String
        Using cn As New Data.SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            ' Convert.ToString turns both Nothing and DBNull into "", so a missing value compares
            ' as an empty string.
            Return Convert.ToString(New Data.SqlClient.SqlCommand(sql, cn).ExecuteScalar())
        End Using
    End Function

    ' The form as BtnIngresoDocumentos (modo "1") or BtnGuias ("2") opens it: shown, types loaded, a new document.
    Private Shared Function Abrir(ByVal bd As BaseDemo, ByVal modo As String) As Object
        Dim frm = bd.Formulario("FrmDocumentos")
        ' The first Tag element is the mode, and the other three are left Nothing.
        frm.Tag = New String() {modo, Nothing, Nothing, Nothing}
        frm.Show()
        ' The document types for the mode are loaded before a blank document is started.
        frm.Carga_tipo_doc(True)
        frm.NuevoDocumento()
        Return frm
    End Function

    Friend Shared Function Campo(ByVal frm As Object, ByVal nombre As String) As Object
        ' Nested controls are searched as well, and the first match is returned. A name that
        ' matches nothing makes the index throw.
        Return frm.Controls.Find(nombre, True)(0)
    End Function

End Class

''' <summary>
''' The print server stand-in (stubs/CupsServer) with one printer whose jobs go to carpeta/impresora.prn; Mono's printing
''' finds it through CUPS_SERVER.
''' </summary>
Public NotInheritable Class ServidorImpresion
    Implements IDisposable

    Private ReadOnly servidor As Process

    Public Sub New(ByVal carpeta As String, ByVal impresora As String)
        ' CodeBase, converted to a local path, gives the test assembly's folder. The loop then
        ' climbs to the nearest parent folder that contains stubs.
        Dim raiz = IO.Path.GetDirectoryName(New Uri(GetType(ServidorImpresion).Assembly.CodeBase).LocalPath)
        While Not IO.Directory.Exists(IO.Path.Combine(raiz, "stubs"))
            raiz = IO.Path.GetDirectoryName(raiz)
        End While
        ' The port falls between 18100 and 18199, because Next excludes its upper bound.
        Dim puerto = New Random().Next(18100, 18200)
        Dim inicio As New ProcessStartInfo("dotnet", """" & IO.Path.Combine(raiz, "stubs", "CupsServer", "bin", "Debug", "CupsServer.dll") & """ --port " & puerto &
                                           " --printer " & impresora) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        ' The server writes each job into carpeta, in a file named after the printer.
        inicio.EnvironmentVariables("PRINTER_SPOOL_DIR") = carpeta
        servidor = Process.Start(inicio)
        ' Reading one line blocks until the server writes its first output, so the test goes on
        ' only once the server has started.
        servidor.StandardOutput.ReadLine()
        ' The variable is set for the whole test process, which is where the program's printing
        ' looks it up.
        Environment.SetEnvironmentVariable("CUPS_SERVER", "127.0.0.1:" & puerto)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' WaitForExit after Kill makes sure the process has ended before Using finishes.
        servidor.Kill()
        servidor.WaitForExit()
    End Sub
End Class

''' <summary>
''' Closes the message boxes and dialogs the program opens while a test runs, keeping their texts; a dialog whose type
''' has an answer in Respuestas is answered by it instead.
''' </summary>
Public NotInheritable Class Dialogos
    Implements IDisposable

    Public ReadOnly Textos As New List(Of String)
    Public ReadOnly Respuestas As New Dictionary(Of String, Action(Of Windows.Forms.Form))
    ''' <summary>
    ''' A Windows Forms timer ticks on the thread that created this object, and only while that
    ''' thread pumps messages, as a modal dialog's loop does.
    ''' </summary>
    Private WithEvents Reloj As New Windows.Forms.Timer With {.Interval = 300, .Enabled = True}

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        ' ToList takes a snapshot of the modal forms, because closing them changes OpenForms
        ' during the loop.
        For Each f In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().Where(Function(x) x.Modal).ToList()
            ' Answers are matched by the form's type name. An answer that leaves its form open
            ' runs again on the next tick.
            If Respuestas.ContainsKey(f.GetType().Name) Then
                Respuestas(f.GetType().Name)(f)
                Continue For
            End If
            ' Mono's message box draws its text, kept in its field msgbox_text.
            Dim mensaje = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' Each record holds the title, a colon, the message text where the field exists, and
            ' then every child control's text, so tests can match any part of it.
            Textos.Add(f.Text & ": " & If(mensaje Is Nothing, "", mensaje.GetValue(f) & " ") & String.Join(" ", f.Controls.Cast(Of Windows.Forms.Control)().Select(Function(c) c.Text)))
            f.Close()
        Next
    End Sub

    ' Ends the timer and closes the windows the test left open.
    Public Sub Dispose() Implements IDisposable.Dispose
        Reloj.Dispose()
        ' After the timer stops, every window still open is closed, modal or not.
        For Each f In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().ToList()
            f.Close()
        Next
    End Sub
End Class
