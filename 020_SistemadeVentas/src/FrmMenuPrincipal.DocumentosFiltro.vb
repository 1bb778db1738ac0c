' Filtering and display logic for the documents and receipts lists of the main ribbon form.
' Filtrar_Documentos turns the filter controls into a string-keyed parameter dictionary and
' queries unEncabezado.Lista_DocumentoS. It then narrows the first returned table in memory, first
' by the SII status combo and then by the client status combo, and binds the result to
' DgvListaDoc. When SuperTabItemDocs.Tag is 1 it also appends icon button columns whose
' BeforeCellPaint handlers pick an image per row from the status values. The CellFormatting
' handlers only change how iva and total values are shown. The remaining handlers open new
' documents, re-run filters, export grids or load a business-unit combo straight from SQL Server.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Dates come from the pickers only when CheckFechaDoc is ticked; otherwise the first ticked
    ''' period box decides them, and if none is ticked the picker values read at the start stay in
    ''' place. Every value is stored in a Dictionary(Of String, String), so dates and numbers are
    ''' converted to text implicitly on assignment.
    ''' </summary>
    Private Sub Filtrar_Documentos()

        Dim parametros As New Dictionary(Of String, String)
        Dim dFecIni As Date = dtpFecIniDoc.Value
        Dim dFecFin As Date = dtpFecFinDoc.Value

        If CheckFechaDoc.Checked = True Then
            dFecIni = dtpFecIniDoc.Value
            dFecFin = dtpFecFinDoc.Value
        Else
            Select Case True

                Case CheckUltMesDoc.Checked
                    ' DateSerial with day 0 of the next month gives the last day of the current
                    ' month: in March, Month + 1 = 4, and day 0 of April is March 31.
                    dFecIni = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
                    'primer dia del mes
                    dFecFin = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
                Case ChecMesAntDoc.Checked
                    ' Going back one month before taking day 1 also crosses years. On 10 January
                    ' the value becomes 10 December of the previous year, so the range is 1 to 31
                    ' December of that year.
                    dFecIni = DateAdd("m", -1, Date.Now)

                    dFecIni = DateSerial(Year(dFecIni), Month(dFecIni) + 0, 1)
                    ' dFecIni already holds day 1 of the previous month here, so its year and
                    ' month still give that month's last day; on 15 March this yields February 28
                    ' or 29.
                    dFecFin = DateSerial(Year(dFecIni), Month(dFecIni) + 1, 0)
                Case CheckAyerDoc.Checked
                    dFecIni = DateAdd(DateInterval.Day, -1, Date.Now)
                    ' Rebuilding the date with DateSerial drops the time of day, so yesterday's
                    ' range is a single date at midnight.
                    dFecIni = DateSerial(Year(dFecIni), Month(dFecIni), DateAndTime.Day(dFecIni))
                    dFecFin = dFecIni
                Case ChecKHoyDoc.Checked
                    dFecIni = Date.Now
                    dFecFin = Date.Now
                Case CheckPeriodoAnteriorDoc.Checked
                    dFecIni = DateSerial(Year(Date.Now) - 1, 1, 1)
                    dFecFin = DateSerial(Year(Date.Now) - 1, 12, 31)
                Case checkPeriodoActualDoc.Checked
                    dFecIni = DateSerial(Year(Date.Now), 1, 1)
                    dFecFin = DateSerial(Year(Date.Now), 12, 31)

            End Select

        End If

        ' Item assignment adds a missing key or overwrites an existing one, so each key appears
        ' once however often it is set.
        parametros.Item("FecIni") = dFecIni
        parametros.Item("FecFin") = dFecFin
        parametros.Item("Rut") = TxtrutCteDoc.Value
        parametros.Item("GruDoc") = 10
        parametros.Item("CodDoc") = CmbCodDoc.SelectedValue
        parametros.Item("Filtro") = SuperTabItemDocs.Tag
        parametros.Item("codloc") = CInt(CmbCodloc.SelectedValue)
        ' Tag 1 marks the invoicing list; FlgImp is S there and N otherwise.
        parametros.Item("FlgImp") = IIf(SuperTabItemDocs.Tag = 1, "S", "N")
        parametros.Item("puntoventa") = 0

        parametros.Item("codpag") = CmbFormaPagoFacturacion.SelectedValue

        ' An empty login is sent when no user is selected, so the query receives text instead of
        ' Nothing.
        If IsNothing(CmbUsuarioS.SelectedValue) Then
            parametros.Item("login") = ""
        Else
            parametros.Item("login") = CmbUsuarioS.SelectedValue.ToString()
        End If

        parametros.Item("vendedor") = 0
        parametros.Item("cajero") = 0
        parametros.Item("unineg") = cmbNegocioDocumentos.SelectedValue
        ' If none of the three accounting boxes is ticked, no contab key is added at all.
        Select Case True
            Case CheckTodos.Checked
                parametros.Item("contab") = "-1"
            Case CheckNoContab.Checked
                parametros.Item("contab") = "0"
            Case CheckContab.Checked
                parametros.Item("contab") = "1"
        End Select

        parametros.Item("numdoc") = txtDocumentosNumDocFiltro.Text

        ' Indexes outside 0 to 2, such as -1 when nothing is selected, leave the origen key out.
        Select Case cmbOrigenDoc.SelectedIndex
            Case 0
                parametros.Item("origen") = "-1"
            Case 1
                parametros.Item("origen") = "1"
            Case 2
                parametros.Item("origen") = "2"
        End Select

        ' Leer runs before mostrarFacturaCompra here and PermitirDecimales further down are read.
        ParametrosVen.Leer()

        parametros.Item("muestraCompra") = IIf(ParametrosVen.mostrarFacturaCompra, 1, 0)

        DgvListaDoc.BackgroundColor = Color.White

        LblInfoDoc.Text = "Cargando Datos Espere un Momento ... "

        ' The grid is unbound and emptied, and DoEvents lets the loading label repaint, because
        ' the query below runs on the UI thread.
        DgvListaDoc.DataSource = Nothing
        DgvListaDoc.Columns.Clear()
        Application.DoEvents()

        Dim dts As DataSet = unEncabezado.Lista_DocumentoS(parametros)

        ' The tab is made visible only further down, when results arrive, so CargaCodUniNegDic
        ' runs while the tab is still hidden.
        If SuperTabItemDocs.Visible = False Then
            CargaCodUniNegDic()
        End If

        ' The four button columns are built before the results are known. They are added only for
        ' the invoicing list, and only after FormatGridDoc, so they sit after the bound columns.
        Dim btnImprimir As New DataGridViewButtonXColumn
        btnImprimir.UseColumnTextForButtonValue = False
        btnImprimir.ImageFixedSize = New Size(19, 19)
        btnImprimir.Image = My.Resources.Invoice24
        btnImprimir.DisplayIndex = 1
        btnImprimir.ColorTable = eButtonColor.BlueWithBackground
        btnImprimir.Width = 30
        btnImprimir.Name = "BotonWeb"
        btnImprimir.HeaderText = "DTE"
        If SuperTabItemDocs.Tag = 1 Then 'ES LISTA FACTURACION
            AddHandler btnImprimir.BeforeCellPaint, AddressOf BtnBeforeCellPaint
        End If
        ' Columns.Clear above removed every column, so chek is added again ahead of the columns
        ' generated when the data source is set.
        If Not DgvListaDoc.Columns.Contains(chek) Then DgvListaDoc.Columns.Add(chek)

        Dim btnXml As New DataGridViewButtonXColumn
        btnXml.UseColumnTextForButtonValue = False
        btnXml.Image = My.Resources.DocumentCodeXml24
        btnXml.ImageFixedSize = New Size(19, 19)
        btnXml.DisplayIndex = 2
        btnXml.ColorTable = eButtonColor.BlueWithBackground
        btnXml.Width = 33
        btnXml.Name = "DescargaXML"
        btnXml.HeaderText = "XML"
        If SuperTabItemDocs.Tag.ToString = "1" Then
            AddHandler btnXml.BeforeCellPaint, AddressOf BtnXml_BeforeCellPaint
        End If

        Dim btnEstadoSii As New DataGridViewButtonXColumn
        btnEstadoSii.UseColumnTextForButtonValue = False
        btnEstadoSii.DisplayIndex = 3
        btnEstadoSii.ColorTable = eButtonColor.BlueWithBackground
        btnEstadoSii.Width = 33
        btnEstadoSii.Name = "EstadoSii"
        btnEstadoSii.HeaderText = "SII"
        If SuperTabItemDocs.Tag.ToString = "1" Then
            AddHandler btnEstadoSii.BeforeCellPaint, AddressOf BtnEstadoSii_BeforeCellPaint
        End If

        'CLIENTE
        Dim btnEstadoCliente As New DataGridViewButtonXColumn
        btnEstadoCliente.UseColumnTextForButtonValue = False
        btnEstadoCliente.DisplayIndex = 4
        btnEstadoCliente.ColorTable = eButtonColor.BlueWithBackground
        btnEstadoCliente.Width = 33
        btnEstadoCliente.Name = "EstadoCom"
        btnEstadoCliente.HeaderText = "Clte."
        If SuperTabItemDocs.Tag.ToString = "1" Then
            AddHandler btnEstadoCliente.BeforeCellPaint, AddressOf BtnEstadoCom_BeforeCellPaint
        End If

        ' The filters work on copies: Clone copies only the schema, and ImportRow copies each
        ' matching row into dtSii and then dtEstado. An empty filter string makes Select return
        ' every row.
        If dts.Tables.Count > 0 Then
            SuperTabItemDocs.Visible = True
            SuperTabControl1.SelectedTab = SuperTabItemDocs

            Dim dtSii As New DataTable
            Dim dtEstado As New DataTable

            dtSii = dts.Tables(0).Clone


            Dim strFiltro As String = String.Empty
            ' The codes match BtnEstadoSii_BeforeCellPaint: index 1 keeps estado_sii 3 (Aceptado
            ' image), 2 keeps 4 (AceptadoReparo), 3 keeps 5 (Rechazado) and 4 keeps 2 (EnEspera).
            Select Case cmbEstadoSii.SelectedIndex
                Case 0
                    strFiltro = String.Empty
                Case 1
                    strFiltro = "estado_sii = 3"
                Case 2
                    strFiltro = "estado_sii = 4"
                Case 3
                    strFiltro = "estado_sii = 5"
                Case 4
                    strFiltro = "estado_sii = 2"
            End Select
            Array.ForEach((From Fila As DataRow In dts.Tables(0).Select(strFiltro) Select Fila).ToArray,
                          Sub(dr)
                              dtSii.ImportRow(dr)
                          End Sub)

            dtEstado = dts.Tables(0).Clone
            '***********************************************
            strFiltro = String.Empty
            ' The second filter reads dtSii, so both combos apply together. Indexes 1 and 2 keep
            ' the ranges 10 to 14 and 20 to 24 that BtnEstadoCom_BeforeCellPaint draws as Aceptado
            ' and Rechazado; index 3 keeps only 13.
            Select Case cmbEstadoComDocEmitidos.SelectedIndex
                Case 0
                    strFiltro = String.Empty
                Case 1
                    strFiltro = "
                                       estado_com = 10 or
                                       estado_com = 11 or    
                                       estado_com = 12 or    
                                       estado_com = 13 or    
                                       estado_com = 14     
                                      "
                Case 2
                    strFiltro = "
                                       estado_com = 20 or
                                       estado_com = 21 or
                                       estado_com = 22 or
                                       estado_com = 23 or
                                       estado_com = 24 
                                      "
                Case 3
                    strFiltro = "estado_com = 13"
                Case 4
                    strFiltro = "estado_com = 1"
            End Select

            Array.ForEach((From Fila As DataRow In dtSii.Select(strFiltro) Select Fila).ToArray,
                          Sub(dr)
                              dtEstado.ImportRow(dr)
                          End Sub)
            ' Binding dtEstado and not dts.Tables(0) means the row count, totals and icons all
            ' reflect both status filters.
            DgvListaDoc.DataSource = dtEstado


            FormatGridDoc()

            If SuperTabItemDocs.Tag = 1 Then
                DgvListaDoc.Columns.Add(btnImprimir)
                DgvListaDoc.Columns.Add(btnEstadoCliente)
                DgvListaDoc.Columns.Add(btnEstadoSii)
                DgvListaDoc.Columns.Add(btnXml)
            End If

            ' TxtIvaDoc is read below, after CalculaTotales(3) has run.
            CalculaTotales(3)

            'CALCULO DE IVA FACTURAS COMPRA (NO TRIBUTABLE)

            If DgvListaDoc.Rows.Count > 0 Then
                Dim vl_ivaDescontable As Decimal = 0
                ' For rows with codsii 46, total is rewritten as neto plus exento and iva is
                ' summed apart. With neto 1000, exento 200 and iva 190, total becomes 1200 and 190
                ' is added to vl_ivaDescontable. A row whose values fail to convert is skipped and
                ' left unchanged.
                For Each Dr As DataGridViewRow In DgvListaDoc.Rows
                    If Dr.Cells("codsii").Value?.ToString = "46" Then
                        Dim vl_cellExento As DataGridViewCell = Dr.Cells("exento")
                        Dim cell_neto As DataGridViewCell = Dr.Cells("neto")
                        Dim cell_total As DataGridViewCell = Dr.Cells("total")
                        Dim cell_iva As DataGridViewCell = Dr.Cells("iva")
                        If cell_neto.Value IsNot Nothing AndAlso vl_cellExento.Value IsNot Nothing Then
                            Try
                                Dim vl_neto As Decimal = Convert.ToDecimal(cell_neto.Value)
                                Dim vl_exento As Decimal = Convert.ToDecimal(vl_cellExento.Value)
                                Dim vl_iva As Decimal = Convert.ToDecimal(cell_iva.Value)
                                cell_total.Value = vl_neto + vl_exento
                                vl_ivaDescontable += vl_iva
                            Catch ex As Exception

                            End Try
                        End If
                    End If
                Next
                ' The summed iva is taken off the shown IVA total, with 2 decimals only when
                ' PermitirDecimales is set. For example, 5000 minus 190 shows 4810.
                If vl_ivaDescontable > 0 Then
                    Dim vl_dec As Integer = 0
                    If ParametrosVen.PermitirDecimales Then
                        vl_dec = 2
                    End If
                    TxtIvaDoc.Text = FormatNumber(CDec(TxtIvaDoc.Text) - vl_ivaDescontable, vl_dec)
                End If

            End If

            LblInfoDoc.Text = Format(Me.DgvListaDoc.RowCount, "N0") & " Resultados"

        Else

            LblInfoDoc.Text = ""

        End If
        ' Tag 1 marks DgvListaDoc as loaded at least once, even when the query returned no tables.
        DgvListaDoc.Tag = 1
        Columnas()
    End Sub

    ''' <summary>
    ''' Only iva cells of rows with codsii 46 are changed, the same rows whose iva is taken off the
    ''' total above. The value is shown with an R prefix and es-CL grouping, so 19000 displays as R
    ''' 19.000. The underlying cell value stays numeric.
    ''' </summary>
    Private Sub DgvListaDoc_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvListaDoc.CellFormatting
        If e.RowIndex >= 0 AndAlso e.Value IsNot Nothing Then

            If DgvListaDoc.Columns(e.ColumnIndex).Name = "iva" Then

                Dim codSii = DgvListaDoc.Rows(e.RowIndex).Cells("codsii").Value
                If codSii IsNot Nothing Then
                    If codSii.ToString = "46" Then
                        Try
                            Dim value As Decimal = Convert.ToDecimal(e.Value)

                            ' Formatear el valor como R 9.999.999
                            e.Value = "R " & value.ToString("N0", New Globalization.CultureInfo("es-CL"))

                            ' Marcar la celda como formateada
                            e.FormattingApplied = True
                        Catch ex As FormatException
                            ' Si la conversión no es posible, simplemente agregar el prefijo al valor existente
                            If Not e.Value.ToString().StartsWith("R ") Then
                                ' The StartsWith check stops the prefix from being added twice
                                ' when a cell is formatted more than once.
                                e.Value = "R " & e.Value.ToString()
                                e.FormattingApplied = True
                            End If
                        End Try
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Total cells of rows whose multiPago column equals 1 are shown as M plus the es-CL grouped
    ''' amount and get a MULTIPAGOS tooltip. Grids without a multiPago column are left untouched.
    ''' </summary>
    Private Sub DgvListaBoletas_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DgvListaBoletas.CellFormatting
        If e.RowIndex >= 0 AndAlso e.Value IsNot Nothing Then
            If DgvListaBoletas.Columns(e.ColumnIndex).Name = "total" Then

                If DgvListaBoletas.Columns.Contains("multiPago") Then
                    Dim multP = DgvListaBoletas.Rows(e.RowIndex).Cells("multiPago").Value
                    If multP IsNot Nothing AndAlso CInt(multP) = 1 Then
                        Try
                            Dim value As Decimal = Convert.ToDecimal(e.Value)

                            ' Formatear el valor como M 9.999.999
                            e.Value = "M " & value.ToString("N0", New Globalization.CultureInfo("es-CL"))

                            ' Marcar la celda como formateada
                            e.FormattingApplied = True
                            DgvListaBoletas.Rows(e.RowIndex).Cells(e.ColumnIndex).ToolTipText = "MULTIPAGOS"
                        Catch ex As Exception

                        End Try
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub BtnXml_BeforeCellPaint(sender As Object, e As BeforeCellPaintEventArgs)
    End Sub

    ''' <summary>
    ''' BeforeCellPaint fires for each cell, so setting the column-wide Image just before painting
    ''' gives each row its own icon. The status column is estado_sii by default, or
    ''' dgvCesionDetallesEstadoSii.Name when the grid has that column, which lets this handler serve
    ''' more than one grid.
    ''' </summary>
    Private Sub BtnEstadoSii_BeforeCellPaint(sender As Object, e As BeforeCellPaintEventArgs)
        Dim vl_btn = TryCast(sender, DataGridViewButtonXColumn)
        Dim vl_NombreCampoEstadoSII As String = "estado_sii"
        If vl_btn.DataGridView.Columns.Contains(dgvCesionDetallesEstadoSii.Name) Then
            vl_NombreCampoEstadoSII = dgvCesionDetallesEstadoSii.Name
        End If

        Dim sii As Integer = CInt(vl_btn.DataGridView.Rows(e.RowIndex).Cells(vl_NombreCampoEstadoSII).Value)

        Select Case sii
            Case 1
                vl_btn.Image = My.Resources.EnEspera
            Case 2
                vl_btn.Image = My.Resources.EnEspera
            Case 3
                vl_btn.Image = My.Resources.Aceptado
            Case 4
                vl_btn.Image = My.Resources.AceptadoReparo
            Case 5
                vl_btn.Image = My.Resources.Rechazado
            Case Else
                vl_btn.Image = My.Resources.NoAplica
        End Select

    End Sub
    ''' <summary>
    ''' Status 15 makes the cell editable and shows Rechazado when the motivo text contains Reclama
    ''' or Reclamo, otherwise Aceptado. Status 16 is editable with EnEspera. Any other value, or
    ''' text that does not parse as an integer, makes the cell read-only with NoAplica. The motivo
    ''' is read only when that column exists, and otherwise stays empty.
    ''' </summary>
    Private Sub BtnEstadoAcuse_BeforeCellPaint(sender As Object, e As BeforeCellPaintEventArgs)
        Dim vl_btn = TryCast(sender, DataGridViewButtonXColumn)
        Dim vl_NombreCampoEstadoSiiAcuse As String = "dgvDocumRecibEstadoSii"
        Dim vl_NombreCampoMotivoAcuse As String = "dgvDocumRecibMotivoSii"
        If vl_btn.DataGridView.Columns.Contains(dgvDocumRecib.Name) Then
            vl_NombreCampoEstadoSiiAcuse = dgvDocumRecib.Name
        End If
        Dim cell_motivo = ""
        If vl_btn.DataGridView.Columns.Contains(vl_NombreCampoMotivoAcuse) Then
            Dim d_motivo = vl_btn.DataGridView.Rows(e.RowIndex).Cells(vl_NombreCampoMotivoAcuse).Value
            If d_motivo IsNot Nothing Then
                cell_motivo = d_motivo.ToString
            End If

        End If

        Dim acuse = 0
        If Integer.TryParse(vl_btn.DataGridView.Rows(e.RowIndex).Cells(vl_NombreCampoEstadoSiiAcuse).Value.ToString, acuse) Then
            Select Case acuse
                Case 15
                    vl_btn.DataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = False

                    If cell_motivo.Contains("Reclama") Or cell_motivo.Contains("Reclamo") Then
                        vl_btn.Image = My.Resources.Rechazado
                    Else
                        vl_btn.Image = My.Resources.Aceptado
                    End If

                Case 16
                    vl_btn.DataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = False
                    vl_btn.Image = My.Resources.EnEspera
                Case Else
                    vl_btn.DataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = True
                    vl_btn.Image = My.Resources.NoAplica
            End Select
        Else
            vl_btn.DataGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = True
            vl_btn.Image = My.Resources.NoAplica
        End If

    End Sub

    Private Sub BtnEstadoCom_BeforeCellPaint(sender As Object, e As BeforeCellPaintEventArgs)


        Dim vl_btn = TryCast(sender, DataGridViewButtonXColumn)
        ' Grids without an estado_com column keep whatever image the column already had.
        If Not vl_btn.DataGridView.Columns.Contains("estado_com") Then
            Exit Sub
        End If
        Dim sii As Integer = CInt(vl_btn.DataGridView.Rows(e.RowIndex).Cells("estado_com").Value)

        Select Case sii
            Case 0, 1
                vl_btn.Image = My.Resources.EnEspera
            Case 10 To 14
                vl_btn.Image = My.Resources.Aceptado
            Case 20 To 24
                vl_btn.Image = My.Resources.Rechazado
            Case Else
                vl_btn.Image = My.Resources.NoAplica
        End Select

    End Sub

    ''' <summary>
    ''' The DTE button is enabled per row only when that row's url text is not empty. Like the
    ''' images, Enabled is set on the column just before each cell paints.
    ''' </summary>
    Private Sub BtnBeforeCellPaint(sender As Object, e As BeforeCellPaintEventArgs)
        Dim vl_btn = TryCast(sender, DataGridViewButtonXColumn)
        If vl_btn.DataGridView.Rows(e.RowIndex).Cells("url").Value.ToString <> "" Then
            vl_btn.Enabled = True
        Else
            vl_btn.Enabled = False
        End If

    End Sub

    Private Sub txtDocumentosNumDocFiltro_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDocumentosNumDocFiltro.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then

        End If

        ' Only digits and control keys such as Backspace reach the number filter; any other typed
        ' character is discarded.
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbEstadoSii_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbEstadoSii.SelectedIndexChanged, cmbEstadoComDocEmitidos.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The form stays fully transparent while it is shown and set up, and becomes visible only
    ''' after the document type has been taken from the clicked item's Tag and NuevoDocumento has
    ''' run. Only the first element of the Tag array is set, to 1.
    ''' </summary>
    Private Sub NuevoDoc(sender As Object, e As EventArgs)

        Dim tg(3) As String

        tg(0) = 1

        Dim Docs As New FrmDocumentos()
        Docs.Tag = tg
        Docs.Opacity = 0
        Docs.Show()
        Docs.Activate()
        Docs.WindowState = FormWindowState.Normal
        Docs.Cmb_TipoDocto.SelectedValue = sender.tag
        Docs.NuevoDocumento()
        Docs.Opacity = 1

    End Sub

    Private Sub CmbCodloc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCodloc.SelectedIndexChanged

    End Sub

    Private Sub BtnFiltrarGuias_Click(sender As Object, e As EventArgs) Handles BtnFiltrarGuias.Click
        Filtrar_Guias()
    End Sub

    Private Sub BtnFiltrarDoc_Click(sender As Object, e As EventArgs) Handles BtnFiltrarDoc.Click

        Filtrar_Documentos()

    End Sub

    Private Sub CheckFechaDoc_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFechaDoc.CheckedChanged

    End Sub

    Private Sub CheckFechaGuia_CheckedChanged(sender As Object, e As EventArgs) Handles CheckFechaGuia.CheckedChanged
        ' The guide list is filtered again only after its grid Tag has been set, so toggling
        ' before any search runs no query.
        If Not IsNothing(DgvListaGuias.Tag) Then
            Filtrar_Guias()
        End If
    End Sub

    Private Sub CheckTraslado_CheckedChanged(sender As Object, e As EventArgs)
        If Not IsNothing(DgvListaGuias.Tag) Then Filtrar_Guias()
    End Sub

    Private Sub ButtonX19_Click(sender As Object, e As EventArgs) Handles ButtonX19.Click
        SuperTabItemBoletas.Visible = False
    End Sub

    Private Sub ButtonX18_Click(sender As Object, e As EventArgs) Handles BtnExportarBoletas.Click
        ' Exports DgvListaBoletas, passing the clicked button along with False and an empty
        ' string.
        ExportarGrilla(DgvListaBoletas, CType(sender, ButtonX), False, "")
    End Sub

    Private Sub ButtonItem3_Click(sender As Object, e As EventArgs)
        Informe(16, 0)
    End Sub

    Private Sub CargaComboUninegContrato()

        Dim sql As String
        sql = " Select 0 As [idUniNeg]  ,'TODOS' AS [descripcion] "
        sql += " UNION"
        sql += " SELECT [idUniNeg]  ,[descripcion] FROM [conUnidadNegocio] WHERE activo = 1 "
        Using sqlc As New SqlClient.SqlConnection(StrCon)
            sqlc.Open()

            Dim daSucursales As New SqlClient.SqlDataAdapter(sql, sqlc)
            Dim dtSucursales As New DataTable("Sucursales")
            Dim dtsSucursales As New DataSet

            daSucursales.Fill(dtsSucursales)


            With Me.cmbUnineg

                .DataSource = dtsSucursales.Tables(0)
                .ValueMember = "idUniNeg"
                .DisplayMember = "descripcion"

            End With

            cmbUnineg.SelectedIndex = 0

        End Using

    End Sub

End Class
