' Handles background-worker messages and user events for the main menu form. BackgroundWorker1
' reports an '@'-separated message in the shared msg field, and the progress number picks the
' action: open one document, generate a purchase-invoice DTE, or open a receipt range or a single
' receipt. GeneraDTEFACTURACOMPRA loads a purchase header, fills a hidden FrmDocumentos plus the
' shared dic_documento and dgvdetalle_g, and generates the DTE. On success it sends a reply to the
' accounting process through EnviarRespuestaProceso over a named pipe. GeneraDTEMasivo emits every
' checked row of DgvListaDoc through one hidden FrmDocumentos. The remaining handlers sort lists,
' show business-unit tooltips, open documents on double click and refilter when combos change.
Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm


    ''' <summary>
    ''' ProgressPercentage is used as a message code here, not as a percentage. The fields come from
    ''' the shared msg, and the array declared before Split is replaced by its result. A message
    ''' with too few '@' fields makes the indexing throw.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        Select Case e.ProgressPercentage
            Case 1
                Dim dtmsg(5) As String
                dtmsg = msg.Split("@"c)
                Dim doc = dtmsg(0)
                Dim coddoc = dtmsg(1)
                Dim folio = dtmsg(2)
                ' pipeok is set before the document opens here, but in case 2 it is set only after
                ' generation returns.
                pipeok = True

                Me.abrirDocumento(doc, coddoc, folio)

            Case 2
                Me.Activate()
                ' The whole message is passed on unsplit, because GeneraDTEFACTURACOMPRA splits it
                ' and reads fields 2 to 6 itself.
                Me.GeneraDTEFACTURACOMPRA(msg)
                pipeok = True
            Case 3

                Try
                    Dim dtmsg(10) As String
                    dtmsg = msg.Split("@"c)
                    Dim tip As String
                    Dim num As String
                    Dim tipfin As String
                    ' Case 3 reads fields 2 to 6 only, and fields 0 and 1 are ignored. For
                    ' example, "a@b@T@N@39@100@0" gives tip "T", tipfin "39", desde "100" and
                    ' hasta "0".
                    tip = dtmsg(2)
                    num = dtmsg(3)
                    tipfin = dtmsg(4)

                    Dim desde As String = dtmsg(5)
                    Dim hasta As String = dtmsg(6)
                    pipeok = True
                    ' desde and hasta are strings compared with a number, so they are converted to
                    ' numbers here. Text that isn't numeric throws, the Catch shows the error,
                    ' and nothing opens.
                    If desde > 0 And hasta > 0 Then
                        ' Both bounds must be positive to open a range. desde "100" with hasta
                        ' "120" opens the range, while hasta "0" falls through and opens only
                        ' folio 100. VB's And is not short-circuiting, so both strings are
                        ' converted either way.
                        Me.AbrirRegistroBoleta(tip, desde, hasta)
                    Else
                        ' tipfin is a string matched against integer cases, so "39" matches 39.
                        ' Both branches pass 10 as the second argument and desde as the folio.
                        Select Case tipfin
                            Case 35, 39, 38
                                Me.abrirBoleta(tip, 10, desde)
                            Case Else
                                Me.abrirDocumento(tip, 10, desde)
                        End Select
                    End If
                Catch ex As Exception
                    Alerta_Msgbox(ex.Message, "Alerta")
                End Try

        End Select
    End Sub
    Private Sub ButtonItem62_Click(sender As Object, e As EventArgs) Handles ButtonItem62.Click
        Informe(14, 1)
    End Sub

    Private Sub ButtonItem63_Click(sender As Object, e As EventArgs) Handles ButtonItem63.Click
        ' FrmExportador is the VB default instance, so repeated clicks reuse one form, and
        ' Activate brings it to the front if it is already open.
        FrmExportador.Show()
        FrmExportador.Activate()
    End Sub


    ''' <summary>
    ''' Sends one line to a named pipe on the local machine and waits for a one-line reply. The pipe
    ''' name comes from destino: "CON" gives "Contabilidad - " followed by rutempresa.
    ''' </summary>
    Private Sub EnviarRespuestaProceso(destino As String, msg As String)
        Try


            Dim objectName As String
            Select Case destino
                Case "CON"
                    objectName = "Contabilidad - " & rutempresa
                Case Else

            End Select

            Using pipeClient As New System.IO.Pipes.NamedPipeClientStream(".", objectName, System.IO.Pipes.PipeDirection.InOut, System.IO.Pipes.PipeOptions.None)


            If pipeClient.IsConnected = False Then
                ' Waits up to 3000 ms for the server. If no server answers, the timeout exception
                ' reaches the Catch and is shown as an alert.
                pipeClient.Connect(3000)
            End If
            Dim ss_reader As New System.IO.StreamReader(pipeClient)
            Dim ss_writer As New System.IO.StreamWriter(pipeClient)
            ' AutoFlush pushes the line into the pipe at once. Without it, the text could sit in
            ' the writer's buffer while ReadLine waits for a reply that never comes.
            ss_writer.AutoFlush = True
            Dim dtmsg(8) As String
            dtmsg(0) = "RESP"
            dtmsg(1) = "VEN"
            dtmsg(2) = msg

            Dim str As String
            ' The array has nine slots and only three are filled, so the sent line ends with six
            ' extra separators. For example, "COMPRAOK" is sent as "RESP@VEN@COMPRAOK@@@@@@".
            str = Join(dtmsg, "@")
            ss_writer.WriteLine(str)


            Dim rsp As String
            ' ReadLine blocks until the server writes a line or closes the pipe, when it returns
            ' Nothing. The reply's content does not change what happens next.
            rsp = ss_reader.ReadLine
            If IsNothing(rsp) Then

            ElseIf rsp.Contains("ERROR") Then

            Else

            End If

            pipeClient.Close()
            End Using
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds a purchase document from the accounting tables and emits it as a DTE without
    ''' showing FrmDocumentos. Message fields 2 to 6 are period, month, document type, correlative
    ''' and document number. The return value is only ever assigned False, so success is reported by
    ''' the pipe reply sent near the end.
    ''' </summary>
    Private Function GeneraDTEFACTURACOMPRA(msg)
        Dim loForm As New FrmDocumentos
        Dim dtmsg(8) As String

        dtmsg = Split(msg, "@")

        GeneraDTEFACTURACOMPRA = False

        Dim enc As New ClscyvEncabezado(StrCon)
        Dim ocliente As New Clientes(StrCon)
        enc.tipo_ingreso = 1
        enc.Periodo = dtmsg(2)
        enc.Mes = dtmsg(3)
        enc.tipo_documento = dtmsg(4)
        enc.correlativo = dtmsg(5)
        enc.num_documento = dtmsg(6)
        ' Leer looks up the header by tipo_ingreso 1 plus the five message fields. When nothing is
        ' found, the form is disposed and no reply is sent.
        If enc.Leer = False Then
            GeneraDTEFACTURACOMPRA = False
            loForm.Dispose()
            Exit Function
        End If
        loForm.desdcompra = True
        loForm.losParam.Leer()
        loForm.Documentos.CodSII = enc.tipo_documento

        ' BuscaCodSII maps the SII code to the internal group and document code. These are used
        ' for the combos below and written into dic_documento before generation.
        loForm.Documentos.BuscaCodSII()
        loForm.txtRutcte.Text = enc.Rut

        loForm.unCliente.rutcte = enc.Rut
        ' Loads the customer by RUT, and its digcte and nomcte then fill the form's text boxes.
        loForm.unCliente.Leer(0)

        loForm.Consulta_Cte(True)

        loForm.CmbCodSucCliente.SelectedValue = enc.Sucursal
        loForm.txtDigver.Text = loForm.unCliente.digcte
        loForm.txtNuminv.Text = enc.num_documento


        ' The document combos are loaded here, before their SelectedValue is set, so the assigned
        ' values have items to match.
        loForm.cargarDocumentos()

        loForm.Cmb_TipoDoctoGrupo.SelectedValue = loForm.Documentos.Grupo
        loForm.Cmb_TipoDocto.SelectedValue = loForm.Documentos.coddoc

        loForm.CargaInicialGrillaReef()
        loForm.TxtPoriva.Text = enc.Iva
        loForm.TxtMontoDescuentoGlobal.Text = 0
        loForm.txtNomcte.Text = loForm.unCliente.nomcte


        loForm.Carga_Combos()
        loForm.CmbCodlocEmpresa.SelectedIndex = 0
        ' Subtotal and Neto both take Monto_afecto. The amounts are converted to Int64 before they
        ' are shown as text.
        loForm.TxtSubtotal.Text = Convert.ToInt64(enc.Monto_afecto)
        loForm.TxtNeto.Text = Convert.ToInt64(enc.Monto_afecto)
        loForm.TxtIva.Text = Convert.ToInt64(enc.Monto_iva)
        loForm.TxtTotal.Text = Convert.ToInt64(enc.Monto_total)
        loForm.TxtComent1.Text = enc.Glosa
        loForm.SetDocumento(enc.tipo_documento, enc.num_documento)
        Dim resp As Boolean = False

        ' DoEvents lets queued UI events from the control changes above run before copiar_datos
        ' reads the form.
        Application.DoEvents()
        ' copiar_datos fills the shared dic_documento. Its result is then adjusted: additional tax
        ' code "15" with the VAT rate and VAT amount, the header gloss as comment 1, and Moneda 1.
        If loForm.copiar_datos() Then
            dic_documento("CodImpAdi1") = "15"
            dic_documento("TasImpAdi1") = dic_documento("PorIva")

            dic_documento("MonImpAdi1") = dic_documento("Iva")
            dic_documento("Coment1") = enc.Glosa

            dic_documento("Moneda") = 1

            Dim nuevafila As New DataGridViewRow

            ' The detail grid is cleared and rebuilt on every call, so no lines from a previous
            ' document remain. The column names are the keys the row loop writes to.
            dgvdetalle_g.Columns.Clear()
            dgvdetalle_g.Rows.Clear()
            dgvdetalle_g.Columns.Add("codbus", "codArticulo")
            dgvdetalle_g.Columns.Add("nomart", "nomart")
            dgvdetalle_g.Columns.Add("glolin", "glolin")
            dgvdetalle_g.Columns.Add("cantidad", "cantidad")
            dgvdetalle_g.Columns.Add("abruni", "abruni")
            dgvdetalle_g.Columns.Add("preuni", "preuni")
            dgvdetalle_g.Columns.Add("preunipar", "preunipar")
            dgvdetalle_g.Columns.Add("pretot", "pretot")
            dgvdetalle_g.Columns.Add("descuento", "descuento")
            dgvdetalle_g.Columns.Add("tip_impadi", "tip_impadi")
            dgvdetalle_g.Columns.Add("codsub", "codsub")
            dgvdetalle_g.Columns.Add("codfam", "codfam")
            dgvdetalle_g.Columns.Add("exento", "exento")

            Dim repa As New SqlClient.SqlDataAdapter
            Dim loDatadet As New DataTable
            Dim cmdstrdet As String
            ' Builds the text "sp_cyvDocumento_Detalle
            ' 1,@mes,@periodo,@tipo_documento,@correlativo,0,0". The header values go in as
            ' parameters, and the 1 and both zeros are literals.
            cmdstrdet = "sp_cyvDocumento_Detalle " & 1

            cmdstrdet = cmdstrdet & ",@mes"
            cmdstrdet = cmdstrdet & ",@periodo"
            cmdstrdet = cmdstrdet & ",@tipo_documento"
            cmdstrdet = cmdstrdet & ",@correlativo"
            cmdstrdet = cmdstrdet & "," & (0)
            cmdstrdet = cmdstrdet & ",0"

            Using con As New SqlClient.SqlConnection(StrCon)
                Dim cmddet As New SqlClient.SqlCommand(cmdstrdet, con)
                cmddet.Parameters.AddWithValue("@mes", CLng(enc.Mes))
                cmddet.Parameters.AddWithValue("@periodo", CLng(enc.Periodo))
                ' Prefixing "0" turns an empty value into 0 instead of making CLng throw, and "33"
                ' becomes "033", which is 33.
                cmddet.Parameters.AddWithValue("@tipo_documento", CLng("0" & enc.tipo_documento))
                cmddet.Parameters.AddWithValue("@correlativo", CLng("0" & enc.correlativo))

                repa = New SqlClient.SqlDataAdapter(cmddet)
                ' Fill opens and closes the connection itself, and the Using block disposes it
                ' afterwards.
                repa.Fill(loDatadet)
            End Using
            Dim nrofila As Integer
            For Each row As DataRow In loDatadet.Rows
                ' Only rows with concepto 1 become lines, and every other row is skipped. Each
                ' line is quantity 1 in unit "UNI", with the row's monto as both unit price and
                ' total: monto 50000 gives preuni 50000 and pretot 50000. Discount is 0 and the
                ' line is not exempt.
                If row("concepto") = 1 Then
                    nrofila = dgvdetalle_g.Rows.Add()

                    nuevafila = dgvdetalle_g.Rows(nrofila)


                    nuevafila.Cells("codbus").Value = ""
                    nuevafila.Cells("nomart").Value = row("descripcionfactura")
                    nuevafila.Cells("glolin").Value = ""
                    nuevafila.Cells("cantidad").Value = 1
                    nuevafila.Cells("abruni").Value = "UNI"
                    nuevafila.Cells("preuni").Value = row("monto")
                    nuevafila.Cells("preunipar").Value = 0
                    nuevafila.Cells("pretot").Value = row("monto")
                    nuevafila.Cells("descuento").Value = 0
                    nuevafila.Cells("tip_impadi").Value = 0
                    nuevafila.Cells("codfam").Value = ""
                    nuevafila.Cells("codsub").Value = ""
                    nuevafila.Cells("exento").Value = 0


                Else
                End If
            Next

            dic_documento("GruDoc") = loForm.Documentos.Grupo
            dic_documento("CodDoc") = loForm.Documentos.coddoc
            ' Documentos.Leer reloads the document definition after GruDoc and CodDoc are set and
            ' before GenerarDTE runs.
            loForm.Documentos.Leer()

            ' The only difference between the two calls is the fourth GenerarDTE argument. It is
            ' True when the header's url contains "http" and False otherwise.
            If enc.url.Contains("http") = False Then
                If loForm.GenerarDTE(False, False, False, False) Then
                    resp = True
                End If
            Else
                If loForm.GenerarDTE(False, False, False, True) Then
                    resp = True
                End If
            End If
        End If

        ' The accounting process is told "COMPRAOK" only when GenerarDTE returned True. It gets no
        ' message on failure.
        If resp Then
            EnviarRespuestaProceso("CON", "COMPRAOK")
        End If
        loForm.Dispose()


    End Function

    ''' <summary>
    ''' Emits the DTE for each checked row of DgvListaDoc through one FrmDocumentos instance, then
    ''' refilters the list.
    ''' </summary>
    Private Function GeneraDTEMasivo()
        Dim loForm As New FrmDocumentos
        Dim Lista As New List(Of String)
        Try
            ' Opacity 0 lets Show run the form's loading without it being seen, and Hide follows
            ' right after.
            loForm.Opacity = 0

            Dim parametros(5) As String
            ' The integer 1 is stored as the string "1" because the array is String.
            parametros(0) = 1
            loForm.Tag = parametros
            loForm.visiblefrom = False
            loForm.Show()

            GeneraDTEMasivo = False
            loForm.Hide()

            If (ParametrosVen.DteHab = False) Then
                ' When DteHab is False, the service test decides whether to continue. Exit
                ' Function still runs the Finally block, so the form is closed and disposed.
                If FrmDocumentos.TestAceptaService = False Then
                    GeneraDTEMasivo = False
                    Exit Function
                End If
            End If

            For Each row As DataGridViewRow In DgvListaDoc.Rows
                ' chek is the check-box column, and only ticked rows are emitted.
                If row.Cells(chek.Index).Value Then
                    ' A Tag of 2 on BtnEmitirDte stops the loop. It is checked only before each
                    ' checked row, so a document already in progress is finished first.
                    If BtnEmitirDte.Tag = 2 Then
                        LblInfoDoc.Text = "Proceso Cancelado por el Usuario"
                        Threading.Thread.Sleep(350)
                        Exit For
                    End If

                    If loForm.DteMasivo(row.Cells("codsii").Value, row.Cells("numinv").Value) Then
                        ' The name and folio are read from loForm after DteMasivo, giving lines
                        ' such as "Factura - N° 1234" in the final summary.
                        Lista.Add(loForm.Documentos.Nombre & " - N° " & loForm.txtNuminv.Text)
                    Else
                        Dim msgerror As String = String.Format("Hubo un error al emitir el DTE {0} - {1}, ¿Desea continuar con la emisión masiva?", row.Cells("codsii").Value, row.Cells("numinv").Value)
                        ' Answering No stops the batch, and Yes moves on to the next checked row.
                        Dim resp As MsgBoxResult = MsgBox(msgerror, MsgBoxStyle.YesNo, "Asistente de emisión DTE masivos")
                        If resp = vbNo Then
                            Exit For
                        End If
                    End If
                End If
            Next
            If Lista.Count > 0 Then
                Info_Msgbox("Documento(s) Emitido(s) Correctamente" + vbCrLf + Join(Lista.ToArray(), vbCrLf), "Información")
            End If
            loForm.Close()
            loForm.Dispose()
        Catch ex As Exception
            ' After an exception, the documents already emitted are still listed before the error
            ' is shown.
            If Lista.Count > 0 Then
                Info_Msgbox("Documento(s) Emitido(s) Correctamente" + vbCrLf + Join(Lista.ToArray(), vbCrLf), "Información")
            End If
            Alerta_Msgbox(ex.Message, "Alerta")
        Finally
            loForm.Close()
            loForm.Dispose()
        End Try
        Threading.Thread.Sleep(500)
        LblInfoDoc.Refresh()

        ' The list is refiltered so the emitted documents show their new state, and the label
        ' shows the row count with group separators, such as 1234 giving "1,234 Resultados".
        Filtrar_Documentos()
        LblInfoDoc.Text = Format(DgvListaDoc.RowCount, "N0") & " Resultados"

    End Function

    Private Sub ButtonItem33_Click(sender As Object, e As EventArgs) Handles BtnItemPosIngresoBoletas.Click
        LlamaIngreso(1)

    End Sub
    ''' <summary>
    ''' Refuses to open while a cash-closing window is open, which is matched by the Name of
    ''' FrmCerrarCaja's default instance, and brings that window forward instead. Tipo 2 sets
    ''' NotaVenta, and the button passes 1, so NotaVenta is False.
    ''' </summary>
    Private Sub LlamaIngreso(Tipo As Integer)
        For Each ofo As Form In Application.OpenForms
            If ofo.Name = FrmCerrarCaja.Name Then
                Alerta_Msgbox("Ventana Cierre Abierta", "Alerta")
                ofo.Activate()
                Exit Sub
            End If
        Next

        Dim loform As New FrmIngresoBoleta
        ' The shared boletaImprimida flag is reset before each new ingreso form opens.
        boletaImprimida = False
        loform.NotaVenta = (Tipo = 2)


        loform.Show()
    End Sub

    ''' <summary>
    ''' Only a click on the numinv header sorts, and it sorts by the orden column. When ordenboletas
    ''' is 0 it sorts descending and stores 1, otherwise it sorts ascending and stores 0, so
    ''' successive clicks alternate.
    ''' </summary>
    Private Sub dgvdocumentos_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DgvListaDoc.ColumnHeaderMouseClick
        Dim NuevoOrden As ComponentModel.ListSortDirection
        'Return if clicked in other column
        If Not DgvListaDoc.Columns(e.ColumnIndex).Name = "numinv" Then
            Return
        End If
        Dim newColumn As DataGridViewColumn = DgvListaDoc.Columns("orden")

        If Me.ordenboletas = 0 Then
            NuevoOrden = ComponentModel.ListSortDirection.Descending
        Else
            NuevoOrden = ComponentModel.ListSortDirection.Ascending
        End If

        Dim newView As DataView = DirectCast(DgvListaDoc.DataSource, DataTable).DefaultView

        DgvListaDoc.Sort(newColumn, NuevoOrden)
        If NuevoOrden = ComponentModel.ListSortDirection.Ascending Then
            Me.ordenboletas = 0
        Else
            Me.ordenboletas = 1
        End If

    End Sub
    ''' <summary>
    ''' Uses the same ordenboletas field as the document list, so a click on either grid sets the
    ''' direction the next click on the other grid uses.
    ''' </summary>
    Private Sub dgvboletas_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DgvListaBoletas.ColumnHeaderMouseClick
        Dim NuevoOrden As ComponentModel.ListSortDirection
        'Return if clicked in other column
        If Not DgvListaBoletas.Columns(e.ColumnIndex).Name = "numinv" Then
            Return
        End If
        Dim newColumn As DataGridViewColumn = DgvListaBoletas.Columns("orden")

        If Me.ordenboletas = 0 Then
            NuevoOrden = ComponentModel.ListSortDirection.Descending
        Else
            NuevoOrden = ComponentModel.ListSortDirection.Ascending
        End If

        Dim newView As DataView = DirectCast(DgvListaBoletas.DataSource, DataTable).DefaultView

        DgvListaBoletas.Sort(newColumn, NuevoOrden)
        If NuevoOrden = ComponentModel.ListSortDirection.Ascending Then
            Me.ordenboletas = 0
        Else
            Me.ordenboletas = 1
        End If
    End Sub
    Private Sub DgvListaBoletas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaBoletas.CellDoubleClick
        ' The label's text is kept in its Tag and put back at the end, whether or not a document
        ' opened.
        LblInfoDoc.Tag = LblInfoDoc.Text
        LblInfoDoc.Text = "Abriendo Documento..."
        ' Header and row-header double clicks give -1 indices and open nothing.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then

            If DgvListaBoletas.CurrentCell.OwningColumn.Name = "BotonWeb" Then

                folio = DgvListaBoletas.Rows(e.RowIndex).Cells("numinvini").Value
                ' In the BotonWeb column, only the row's url is used to open the DTE. The shared
                ' folio field is still updated.
                AbrirDTE(DgvListaBoletas.Rows(e.RowIndex).Cells("nomdoc").Value, folio, DgvListaBoletas.CurrentRow.Cells("url").Value)

            Else
                'abrirreporte
                Dim coddoc As Integer
                coddoc = DgvListaBoletas.Rows(e.RowIndex).Cells("coddoc").Value
                folio = DgvListaBoletas.Rows(e.RowIndex).Cells("numinvini").Value
                Dim numinvfin = DgvListaBoletas.Rows(e.RowIndex).Cells("numinvfin").Value
                Dim tipDocDTE As Integer = DgvListaBoletas.Rows(e.RowIndex).Cells("codsii").Value
                Dim flgImp As String = DgvListaBoletas.Rows(e.RowIndex).Cells("flgimp").Value

                ' A row with both folios set opens as a receipt, for example numinvini 500 with
                ' numinvfin 510. With numinvfin 0, origen 2 opens a receipt with the flgimp value,
                ' and any other origen opens the document by coddoc.
                If folio > 0 And numinvfin > 0 Then
                    abrirBoleta(tipDocDTE, 10, folio)
                Else

                    If DgvListaBoletas.Rows(e.RowIndex).Cells("origen").Value = 2 Then
                        abrirBoleta(tipDocDTE, 10, folio, flgImp)
                    Else
                        Me.abrirDocumento(coddoc, 10, folio)
                    End If
                End If
            End If
        End If
        LblInfoDoc.Text = LblInfoDoc.Tag
    End Sub
    Private Sub CmbCodSucPedido_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCodSucPedido.SelectedIndexChanged
        ' SelectedIndexChanged can fire while combos are being bound. Refiltering waits until
        ' CheckUltMesPed.Tag holds a value and the combo's DisplayMember is set.
        If IsNothing(CheckUltMesPed.Tag) = False Then
            If CmbCodSucPedido.DisplayMember <> "" Then
                BtnFiltrarPed.PerformClick()
            End If
        End If
    End Sub
    Private Sub CmbUniNegPedidos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUniNegPedidos.SelectedIndexChanged
        If IsNothing(CheckUltMesPed.Tag) = False Then
            If CmbCodSucPedido.DisplayMember <> "" Then BtnFiltrarPed.PerformClick()
        End If
    End Sub
    Private Sub CmbAnalisisPedido_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbAnalisisPedido.SelectedIndexChanged
        If IsNothing(CheckUltMesPed.Tag) = False Then
            If CmbAnalisisPedido.DisplayMember <> "" Then BtnFiltrarPed.PerformClick()
        End If
    End Sub
    Private Sub CmbCodsucCotizaciones_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCodsucCotizaciones.SelectedIndexChanged
        ' For quotations, the readiness marker is DgvListaCotizaciones.Tag instead.
        If IsNothing(DgvListaCotizaciones.Tag) = False Then
            If CmbCodsucCotizaciones.DisplayMember <> "" Then BtnFiltrarCot.PerformClick()
        End If
    End Sub

    Private Sub CmbUniNegCotizaciones_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUniNegCotizaciones.SelectedIndexChanged
        If IsNothing(DgvListaCotizaciones.Tag) = False Then
            If CmbUniNegCotizaciones.DisplayMember <> "" Then BtnFiltrarCot.PerformClick()
        End If
    End Sub

    Private Function AbrirDTE(tipo As String, numinv As Long, url As String)
        ' An empty url does nothing. Otherwise Process.Start hands the URL to the system's default
        ' handler, and tipo and numinv are not used.
        If url = "" Then Exit Function
        System.Diagnostics.Process.Start(url)
    End Function

    Private Sub CmbSucursalBoleta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSucursalBoleta.SelectedIndexChanged
        If CmbSucursalBoleta.DisplayMember <> "" Then
            If IsNothing(DgvListaBoletas.Tag) = False Then

            End If
        End If
    End Sub

    Private Sub CmbTipoDocBoletas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbTipoDocBoletas.SelectedIndexChanged
        If CmbTipoDocBoletas.DisplayMember <> "" Then
            If IsNothing(DgvListaBoletas.Tag) = False Then

            End If
        End If
    End Sub

    Private Sub TextBoxX1_ButtonCustomClick(sender As Object, e As EventArgs)
        TextBox1.Text = ""
    End Sub


    ''' <summary>
    ''' Shows the business-unit name from dicunineg over the centre of the entered unineg cell for
    ''' 2000 ms. For example, a cell at X 300 and width 80 gives x 340. The grid's own cell tooltips
    ''' are turned off so they do not overlap, and a value of 0 or less, or a missing key, shows
    ''' nothing.
    ''' </summary>
    Private Sub DgvListaDoc_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaDoc.CellEnter
        If DgvListaDoc.CurrentCell.OwningColumn.Name = "unineg" Then

            Dim selectedrow As DataGridViewRow = DgvListaDoc.CurrentRow

            If selectedrow.Cells("unineg").Value > 0 Then

                If dicunineg.ContainsKey(selectedrow.Cells("unineg").Value) Then
                    DgvListaDoc.ShowCellToolTips = False
                    Dim c As DataGridViewCell = DgvListaDoc.CurrentCell
                    Dim r As Rectangle = DgvListaDoc.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                    ToolTip1.Show(dicunineg.Item(selectedrow.Cells("unineg").Value), DgvListaDoc, CInt(r.X + c.Size.Width / 2), CInt(r.Y + c.Size.Height / 2), 2000)
                End If
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same tooltip behaviour as DgvListaDoc_CellEnter, for the receipts grid.
    ''' </summary>
    Private Sub DgvListaBoletas_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaBoletas.CellEnter
        If DgvListaBoletas.CurrentCell.OwningColumn.Name = "unineg" Then

            Dim selectedrow As DataGridViewRow = DgvListaBoletas.CurrentRow

            If selectedrow.Cells("unineg").Value > 0 Then

                If dicunineg.ContainsKey(selectedrow.Cells("unineg").Value) Then
                    DgvListaBoletas.ShowCellToolTips = False
                    Dim c As DataGridViewCell = DgvListaBoletas.CurrentCell
                    Dim r As Rectangle = DgvListaBoletas.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
                    ToolTip1.Show(dicunineg.Item(selectedrow.Cells("unineg").Value), DgvListaBoletas, CInt(r.X + c.Size.Width / 2), CInt(r.Y + c.Size.Height / 2), 2000)
                End If
            Else

            End If
        End If
    End Sub

    Private Sub cmbCajero_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCajero.SelectedIndexChanged
        If cmbCajero.ValueMember <> "" Then
            If IsNothing(DgvListaBoletas.Tag) = False Then

            End If
        End If
    End Sub

End Class
