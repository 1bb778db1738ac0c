' Handles main-menu buttons that hand a parking plate to the exit form, load the parking article's
' gross price, and bulk-download issued DTE XML and PDF, received DTE XML, and quote PDFs. Each
' download copies the grid rows into a local DataTable on the UI thread, runs the service calls or
' report exports inside Task.Run, then shows a message and restores the button. The two PDF
' handlers share the form-level cancellationTokenSource and cancellationToken fields. Each PDF
' button's caption "Cancelar PDF" marks a run in progress, so a second click cancels that run
' instead of starting another.
Imports Sistema_de_Ventas.My.DTE.Estructuras.Empresa
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Win32 call used with nCmdShow 1 (SW_SHOWNORMAL), which restores a minimized exit window to
    ''' normal size before it is activated.
    ''' </summary>
    <DllImport("user32.dll")>
    Private Shared Function ShowWindowAsync(ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Reads the plate from the current parking-grid row and passes it to a single exit window,
    ''' reusing an open one when it exists.
    ''' </summary>
    Private Sub BtnCobrarEst_Click(sender As Object, e As EventArgs) Handles BtnCobrarEst.Click
        Dim CRow As DataGridViewRow = dgvEstacionamiento.CurrentRow
        If IsNothing(CRow) Then
            Info_Msgbox("Seleccione la fila del vehiculo que desea cobrar", "Grilla Estacionamiento")
            Exit Sub
        End If
        Dim CCell As DataGridViewCell = CRow.Cells(dgvEstacionamientoPatente.Index)
        ' Rejects a missing cell, Nothing, DBNull or a blank value, so a cell holding only spaces
        ' counts as having no plate.
        If (IsNothing(CCell) OrElse IsNothing(CCell.Value) OrElse IsDBNull(CCell.Value)) OrElse
        String.IsNullOrWhiteSpace(CCell.Value.ToString) Then
            Info_Msgbox("La fila seleccionada no tiene patente", "Grilla Estacionamiento")
            Exit Sub
        End If
        ' Trimmed, so " AB1234 " is looked up as "AB1234".
        Dim patente As String = CCell.Value.ToString.Trim
        Dim salidaP As FrmEstacionamientoSalida = Nothing

        ' The TopLevel test skips instances hosted inside another control, so only a standalone
        ' exit window is reused.
        For Each f As Form In My.Application.OpenForms
            If TypeOf f Is FrmEstacionamientoSalida Then
                If f.TopLevel Then
                    salidaP = f
                    Exit For
                End If
            End If
        Next f
        If IsNothing(salidaP) Then
            salidaP = New FrmEstacionamientoSalida
            salidaP.Show()
        Else
            ' The existing window is only restored here; Activate below brings it to the front in
            ' both branches.
            ShowWindowAsync(salidaP.Handle, 1)
        End If
        salidaP.Activate()
        ' Runs after Show or restore, so the plate query always targets a visible, loaded form.
        salidaP.ConsultarPatenteExterna(patente)
    End Sub
    ''' <summary>
    ''' Sets the fields codbus and valorBruto1 as side effects and returns True only when both an
    ''' article code and a non-zero gross value were found; any exception yields False with no
    ''' message.
    ''' </summary>
    Private Function Cargar_valorBruto() As Boolean
        Dim bdEmpresa As New BD(StrCon)
        Try
            Dim strCodArt As String = "SELECT TOP(1) estArticulo FROM venParametros"
            codbus = bdEmpresa.obtenerValor(strCodArt).ToString()
            If String.IsNullOrWhiteSpace(codbus) Then
                Info_Msgbox("Debe seleccionar un articulo en parametros", "Salida de patentes")
                Return False
            End If

            ' The subquery reads estArticulo again rather than using codbus, and ISNULL turns a
            ' missing price into 0 so it reaches the zero check below.
            strCodArt = "SELECT TOP(1) ISNULL(valorBruto1,0)  FROM venListaDetalleRango WHERE codbus=(SELECT TOP(1) estArticulo FROM venParametros)"
            'Rescata el valor bruto del articulo
            Decimal.TryParse(bdEmpresa.obtenerValor(strCodArt).ToString(), valorBruto1)
            If valorBruto1 = 0 Then
                Info_Msgbox("El articulo no tiene valor bruto asignado", "Salida de patentes")
                Return False
            End If
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' Runs on every return path, including the early False returns inside the Try.
            bdEmpresa.Dispose()
        End Try
    End Function
    Private Sub btnEstadosOp_Click(sender As Object, e As EventArgs) Handles btnEstadosOp.Click
        ' Uses the default form instance, so a second click activates the same window instead of
        ' opening a new one.
        FrmEstadosCRM.Show()
        FrmEstadosCRM.Activate()
    End Sub
    ''' <summary>
    ''' The button is disabled and relabelled before the grid check, and both branches restore it.
    ''' </summary>
    Private Async Sub BtnDocumEmitDescarXml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocumEmitDescarXml.Click
        btnDocumEmitDescarXml.Text = "Descargando XML"
        btnDocumEmitDescarXml.Enabled = False
        If DgvListaDoc IsNot Nothing AndAlso DgvListaDoc.Rows.Count > 0 Then
            Dim tbDoc As New DataTable
            With tbDoc
                .Columns.Add("id")
                .Columns.Add("codsii")
                .Columns.Add("numinv")
            End With
            ' Rows are copied into a DataTable because the worker lambda below must not touch grid
            ' controls off the UI thread.
            For Each Row As DataGridViewRow In DgvListaDoc.Rows
                tbDoc.Rows.Add(Row.Index, Row.Cells("codsii").Value, Row.Cells("numinv").Value)
            Next
            ' One folder per company Rut and day (yyyyMMdd), so a second run on the same day
            ' writes into the same folder and replaces files with matching names.
            Dim xml As String = Path.Combine(carpetaDte, String.Format("DteEmitidosBackup_{0}_{1}", mdlEmpresa.Rut, Now.ToString("yyyyMMdd")))
            Await Task.Run(Sub()
                               ' Each document's signed XML from the DTE service, named tipo_folio.xml as the received ones; a
                               ' document the service does not hold is left out.
                               Directory.CreateDirectory(xml)
                               For Each dr As DataRow In tbDoc.Rows
                                   ' numinv is sent as the folio and codsii as the document type;
                                   ' only the first matching item is used.
                                   Dim item = moServiceDTE.ObtenerDte(dr("numinv").ToString, dr("codsii").ToString, infoToken:=MdlVariables.token).Items.FirstOrDefault()
                                   If item Is Nothing Then Continue For
                                   Dim IdDte As Integer = LibreDte.Rest.DataServiceDTE.Deserialize(Of LibreDte.Rest.Model.Dte)(item).Id
                                   ' .Result blocks the worker thread, not the UI, until the XML
                                   ' bytes arrive, so documents are fetched one at a time.
                                   File.WriteAllBytes(Path.Combine(xml, $"{dr("codsii")}_{dr("numinv")}.xml"), moServiceDTE.ObtenerXmlDteAsync(IdDte, dr("codsii").ToString, infoToken:=MdlVariables.token).Result)
                               Next
                           End Sub)
            MsgBox(String.Format("Descarga de DTE completada exitosamente. Por favor, dirigirse a la siguiente ruta: {0}", xml))
            btnDocumEmitDescarXml.Enabled = True
            btnDocumEmitDescarXml.Text = "Descargar XML"
        Else
            MsgBox("No se descargó ningun archivo debido a que no hay elementos en la grilla principal.")
            btnDocumEmitDescarXml.Enabled = True
            btnDocumEmitDescarXml.Text = "Descargar XML"
        End If

    End Sub
    ''' <summary>
    ''' Serves as both start and cancel: while a download runs, the caption is "Cancelar PDF" and a
    ''' confirmed click only signals the token.
    ''' </summary>
    Private Async Sub btnDocumEmitDescarPdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocumEmitDescarPdf.Click
        If btnDocumEmitDescarPdf.Text = "Cancelar PDF" Then
            Dim Result As DialogResult = MessageBox.Show("Esta operación esta ejecutandose. ¿Desea cancelar la operación?", "Asistente descarga masiva", MessageBoxButtons.YesNo)
            If Result = DialogResult.Yes Then
                cancellationTokenSource.Cancel()
            End If
        Else
            If DgvListaDoc IsNot Nothing AndAlso DgvListaDoc.Rows.Count > 0 Then
                btnDocumEmitDescarPdf.Text = "Cancelar PDF"
                Dim tbDoc As New DataTable
                With tbDoc
                    .Columns.Add("id")
                    .Columns.Add("codsii")
                    .Columns.Add("numinv")
                    .Columns.Add("origen")
                End With
                For Each Row As DataGridViewRow In DgvListaDoc.Rows
                    ' Only rows whose estado_sii text is "3" or "4" are queued; Or evaluates both
                    ' comparisons.
                    If Row.Cells("estado_sii").Value.ToString.Equals("3") Or Row.Cells("estado_sii").Value.ToString.Equals("4") Then
                        tbDoc.Rows.Add(Row.Index, Row.Cells("codsii").Value, Row.Cells("numinv").Value, Row.Cells("origen").Value)
                    End If
                Next
                Dim pdf As String = Path.Combine(carpetaDte, String.Format("DteEmitidosPdfBackup_{0}_{1}", mdlEmpresa.Rut, Now.ToString("yyyyMMdd")))
                ' The folder is created even when no row qualifies, but Explorer opens only when
                ' at least one document will be written, before the loop runs.
                Directory.CreateDirectory(pdf)
                If tbDoc.Rows.Count > 0 Then
                    Call ExecuteCommand(String.Format("explorer {0}", FormatPathToDos(pdf)))
                End If
                ' A new source on every start, so a cancel from an earlier run does not carry
                ' over.
                cancellationTokenSource = New CancellationTokenSource()
                cancellationToken = cancellationTokenSource.Token
                ' The token passed to Task.Run only stops a task that has not yet started; the
                ' loop checks it after each document, so a cancel takes effect once the current
                ' PDF has been handled.
                Await Task.Run(Sub()
                                   ' Each document's PDF from the DTE service, as the balance grid's download (AcuseDte.vb) gets it.
                                   For Each dr As DataRow In tbDoc.Rows
                                       Dim item = moServiceDTE.ObtenerDte(dr("numinv").ToString, dr("codsii").ToString, infoToken:=MdlVariables.token).Items.FirstOrDefault()
                                       If item Is Nothing Then Continue For
                                       Dim IdDte As Integer = LibreDte.Rest.DataServiceDTE.Deserialize(Of LibreDte.Rest.Model.Dte)(item).Id
                                       ' The file name joins folio, type and origen, e.g. folio
                                       ' 150 and type 33 give "N°150-33" followed by the origen
                                       ' text and ".pdf".
                                       ObtenerDocPdf(Path.Combine(pdf, $"N°{dr("numinv")}-{dr("codsii")}{dr("origen")}.pdf"), moServiceDTE.GenerarPdfDteAsync(IdDte, dr("codsii").ToString, infoToken:=MdlVariables.token))
                                       If cancellationToken.IsCancellationRequested Then Exit For
                                   Next
                               End Sub, cancellationToken)
                If cancellationToken.IsCancellationRequested Then
                    MsgBox("Proceso de descarga de DTE cancelado por el usuario.")
                Else
                    ' A run with no qualifying rows ends silently apart from the opened folder.
                    If tbDoc.Rows.Count > 0 Then
                        MsgBox(String.Format("Descarga de DTE completada exitosamente. Por favor, dirigirse a la siguiente ruta: {0}", pdf))
                    End If
                End If
                btnDocumEmitDescarPdf.Text = "Descargar PDF"
                Application.DoEvents()
            Else
                MsgBox("No se descargó ningun archivo debido a que no hay elementos en la grilla principal.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same copy-then-worker pattern as the issued XML download, but the rows and the destination
    ''' folder go to ExportadorXmlCompras, which does the fetching.
    ''' </summary>
    Private Async Sub btnDocumRecibDescarXml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocumRecibDescarXml.Click
        btnDocumRecibDescarXml.Text = "Descargando XML"
        btnDocumRecibDescarXml.Enabled = False
        If dgvDocumRecib IsNot Nothing AndAlso dgvDocumRecib.Rows.Count > 0 Then
            Dim tbDoc As New DataTable
            With tbDoc
                .Columns.Add("id")
                .Columns.Add("codsii")
                .Columns.Add("numinv")
            End With
            For Each Row As DataGridViewRow In dgvDocumRecib.Rows
                ' Cells are addressed through the designer columns' Name, so renaming those
                ' columns keeps this lookup working.
                tbDoc.Rows.Add(Row.Index, Row.Cells(dgvDocumRecibCodsii.Name).Value, Row.Cells(dgvDocumRecibFolio.Name).Value)
            Next
            Dim xml As String = Path.Combine(carpetaDte, String.Format("DteRecibidosBackup_{0}_{1}", mdlEmpresa.Rut, Now.ToString("yyyyMMdd")))
            Await Task.Run(Sub()
                               Call New ExportadorXmlCompras With {.RutaDestino = xml, .Documentos = tbDoc}.DescargarXmlCompras()
                           End Sub)
            MsgBox(String.Format("Descarga de DTE completada exitosamente. Por favor, dirigirse a la siguiente ruta: {0}", xml))
            btnDocumRecibDescarXml.Enabled = True
            btnDocumRecibDescarXml.Text = "Descargar XML"
        Else
            MsgBox("No se descargo ningun archivo debido a que no hay elementos en la grilla principal.")
            btnDocumRecibDescarXml.Enabled = True
            btnDocumRecibDescarXml.Text = "Descargar XML"
        End If

    End Sub
    ''' <summary>
    ''' Quote PDF export with the same start/cancel toggle, reusing the form-level token fields
    ''' shared with the issued-DTE PDF download.
    ''' </summary>
    Private Async Sub btnExportarCotPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportarCotPDF.Click
        If btnExportarCotPDF.Text = "Cancelar PDF" Then
            Dim Result As DialogResult = MessageBox.Show("Esta operación esta ejecutandose. ¿Desea cancelar la operación?", "Asistente descarga masiva", MessageBoxButtons.YesNo)
            If Result = DialogResult.Yes Then
                cancellationTokenSource.Cancel()
            End If
        Else
            If DgvListaCotizaciones IsNot Nothing AndAlso DgvListaCotizaciones.Rows.Count > 0 Then
                btnExportarCotPDF.Text = "Cancelar PDF"
                Dim tbDoc As New DataTable
                With tbDoc
                    .Columns.Add("id")
                    .Columns.Add("coddoc")
                    .Columns.Add("numinv")
                End With
                For Each Row As DataGridViewRow In DgvListaCotizaciones.Rows
                    ' coddoc is fixed at 1 for every row; numdoc supplies the quote number.
                    tbDoc.Rows.Add(Row.Index, 1, Row.Cells("numdoc").Value)
                Next
                Dim pdf As String = Path.Combine(carpetaCotizaciones, String.Format("CotizacionesPdfBackup_{0}_{1}", mdlEmpresa.Rut, Now.ToString("yyyyMMdd")))
                Directory.CreateDirectory(pdf)
                If tbDoc.Rows.Count > 0 Then
                    Call ExecuteCommand(String.Format("explorer {0}", FormatPathToDos(pdf)))
                End If
                ' Replaces the shared cancellation source, so a cancel click on either PDF button
                ' signals whichever run started last.
                cancellationTokenSource = New CancellationTokenSource()
                cancellationToken = cancellationTokenSource.Token

                Await Task.Run(Sub()
                                   ' Each quote's PDF through report 002, as FrmCotizacion prints it.
                                   For Each dr As DataRow In tbDoc.Rows
                                       ' CLng requires a numeric numdoc; quote 1234 is written as
                                       ' "Cotizacion 1234.pdf", replacing a same-named file from
                                       ' an earlier run that day.
                                       FrmCotizacion.Informe(CLng(dr("numinv"))).ExportDocument(Stimulsoft.Report.StiExportFormat.Pdf, Path.Combine(pdf, $"Cotizacion {dr("numinv")}.pdf"))
                                       If cancellationToken.IsCancellationRequested Then Exit For
                                   Next
                               End Sub, cancellationToken)
                If cancellationToken.IsCancellationRequested Then
                    MsgBox("Proceso de descarga de Cotización cancelado por el usuario.")
                Else
                    If tbDoc.Rows.Count > 0 Then
                        MsgBox(String.Format("Descarga de Cotización completada exitosamente. Por favor, dirigirse a la siguiente ruta: {0}", pdf))
                    End If
                End If
                btnExportarCotPDF.Text = "Descargar PDF"
                ' Processes pending UI messages so the restored caption is drawn before the
                ' handler returns.
                Application.DoEvents()
            Else
                MsgBox("No se descargó ningun archivo debido a que no hay elementos en la grilla principal.")
            End If
        End If
    End Sub

End Class
