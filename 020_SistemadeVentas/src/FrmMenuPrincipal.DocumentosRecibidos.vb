Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO
Imports System.Net.Mail
Imports PeldarexUtiles
Imports System.ServiceProcess
Imports System.Text
Imports System.Data.SqlClient
Imports Peldarex.DTE.Comun
Imports CrystalDecisions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Impresion.Core
Imports Impresion.Comun.Estructuras.Prevanet
Imports Peldarex.Factura.ConsultaDte
Imports PeldarexAyudantes
Imports System.Net.Http
Imports System.Net
Imports Peldarex.Factura.Linkdebit
Imports PeldarexPagos

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "DOCUMENTSO RECIBIDOS"
    ''' <summary>
    ''' Loads received purchase documents into dgvDocumRecib. It builds a date range, adds the extra
    ''' grid columns once, and composes a query on the company's own xmlcompras table. It then
    ''' appends the acknowledgement filter, binds the result and writes column totals into the
    ''' summary text boxes.
    ''' </summary>
    Private Sub FiltrarDocumentosRecibidos(sender As Object, e As EventArgs)
        ' The method also serves as a CheckedChanged handler. A CheckBoxX that is being unchecked
        ' returns at once, so only a box turning on reloads the list. Any other sender, including
        ' Nothing or a button, always runs the query.
        If sender IsNot Nothing AndAlso TypeOf sender Is DevComponents.DotNetBar.Controls.CheckBoxX Then
            Dim chx As DevComponents.DotNetBar.Controls.CheckBoxX = CType(sender, DevComponents.DotNetBar.Controls.CheckBoxX)
            If chx.Checked = False Then Exit Sub
        End If

        ' The BD object is built on ConexionFacturaGlobal and disposed right after the rows are
        ' loaded.
        Dim cBd As New BD(ConexionFacturaGlobal)

        Dim desdeRango, hastaRango As Date
        Dim dtTbllistar As New DataTable

        If chxDocumRecibPorRango.Checked Then
            ' Range mode starts at midnight of the start day and ends at 23:59:59 of the end day,
            ' so the whole end day is included. Picking the 5th to the 7th gives 5th 00:00:00 to
            ' 7th 23:59:59.
            desdeRango = New Date(dtpDocumRecibFechaDesde.Value.Year, dtpDocumRecibFechaDesde.Value.Month, dtpDocumRecibFechaDesde.Value.Day, 0, 0, 0)
            hastaRango = New Date(dtpDocumRecibFechaHasta.Value.Year, dtpDocumRecibFechaHasta.Value.Month, dtpDocumRecibFechaHasta.Value.Day, 23, 59, 59)
        Else

            ' The first checked option wins. If none is checked and range mode is off, both dates
            ' keep Date's default value.
            Select Case True
                Case chxDocumRecibHoy.Checked
                    desdeRango = DateSerial(Year(Now), Month(Now), Now.Day)
                    ' Midnight today plus one day minus one second gives 23:59:59 today.
                    hastaRango = desdeRango.AddDays(1).AddSeconds(-1)

                Case chxDocumRecibMesActua.Checked
                    desdeRango = DateSerial(Now.Year, Now.Month, 1)
                    ' For March, March 1 plus one month minus one second gives March 31 23:59:59,
                    ' whatever the month's length.
                    hastaRango = desdeRango.AddMonths(1).AddSeconds(-1)

                Case chxDocumRecibMesAnter.Checked
                    ' AddMonths(-1) crosses the year boundary, so in January the range is the
                    ' whole of the previous December.
                    desdeRango = DateSerial(Now.AddMonths(-1).Year, Now.AddMonths(-1).Month, 1)
                    hastaRango = desdeRango.AddMonths(1).AddSeconds(-1)

                Case chxDocumRecibPerioActua.Checked
                    desdeRango = DateSerial(Now.Year, 1, 1)
                    ' The year ends at 23:59:59 on December 31, so documents from that last day
                    ' still match BETWEEN.
                    hastaRango = New Date(Now.Year, 12, 31, 23, 59, 59)

                Case chxDocumRecibPerioAnter.Checked
                    desdeRango = DateSerial(Now.Year - 1, 1, 1)
                    hastaRango = New Date(Now.Year - 1, 12, 31, 23, 59, 59)
            End Select
        End If

        ' These columns are added only when absent and are never cleared, so repeated filters do
        ' not stack copies. The check box column stores the strings "1" and "0", and freezing it
        ' keeps it in view while scrolling sideways.
        If Not dgvDocumRecib.Columns.Contains("CheckBoxAcuse") Then
            Dim checkBoxColumn As New DataGridViewCheckBoxColumn()
            checkBoxColumn.Name = "CheckBoxAcuse"
            checkBoxColumn.HeaderText = "Acuse"
            checkBoxColumn.FalseValue = "0"
            checkBoxColumn.DisplayIndex = 0
            checkBoxColumn.TrueValue = "1"
            checkBoxColumn.Width = 45
            checkBoxColumn.Frozen = True
            dgvDocumRecib.Columns.Add(checkBoxColumn)
        End If

        'CREAMOS EL BOTON EN EL GRIDVIEW
        If Not dgvDocumRecib.Columns.Contains("acuse") Then
            ' BtnEstadoAcuse_BeforeCellPaint picks this column's image per row and also sets each
            ' cell's ReadOnly flag. Only states 15 and 16 leave the button clickable.
            Dim btnEstadoAcuse As New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
            btnEstadoAcuse.UseColumnTextForButtonValue = False
            btnEstadoAcuse.DisplayIndex = 1
            btnEstadoAcuse.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
            btnEstadoAcuse.Width = 55
            btnEstadoAcuse.Name = "acuse"
            btnEstadoAcuse.HeaderText = "E.Acuse"

            AddHandler btnEstadoAcuse.BeforeCellPaint, AddressOf BtnEstadoAcuse_BeforeCellPaint

            dgvDocumRecib.Columns.Add(btnEstadoAcuse)
        End If

        'AGREGAMOS COLUMNA BOTON EN EL GRIDVIEW EN DOCUMENTOS RECIBIDOS
        If Not dgvDocumRecib.Columns.Contains("dgvDocumRecibDte") Then
            ' dgvDocumRecib_CellContentClick finds this column by the name "dgvDocumRecibDte", so
            ' the name and the handler must match.
            Dim btnDocumentoFE As New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
            btnDocumentoFE.UseColumnTextForButtonValue = False
            btnDocumentoFE.Image = My.Resources.Invoice24
            btnDocumentoFE.ImageFixedSize = New Size(19, 19)
            btnDocumentoFE.DisplayIndex = 2
            btnDocumentoFE.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
            btnDocumentoFE.Width = 30
            btnDocumentoFE.Name = "dgvDocumRecibDte"
            btnDocumentoFE.HeaderText = "DTE"
            dgvDocumRecib.Columns.Add(btnDocumentoFE)
        End If

        'AGREGAMOS COLUMNA BOTON EN EL GRIDVIEW EN DOCUMENTOS RECIBIDOS
        If Not dgvDocumRecib.Columns.Contains("dgvDocumRecibDescaXml") Then
            ' The click handler finds this column by the name "dgvDocumRecibDescaXml", and its
            ' cells open the stored XML.
            Dim btnDocumentoXML As New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
            btnDocumentoXML.UseColumnTextForButtonValue = False
            btnDocumentoXML.Image = My.Resources.DocumentCodeXml24
            btnDocumentoXML.ImageFixedSize = New Size(19, 19)
            btnDocumentoXML.DisplayIndex = 3
            btnDocumentoXML.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
            btnDocumentoXML.Width = 30
            btnDocumentoXML.Name = "dgvDocumRecibDescaXml"
            btnDocumentoXML.HeaderText = "XML"
            dgvDocumRecib.Columns.Add(btnDocumentoXML)
        End If

        Dim documento As Long = 0
        ' An empty or non-numeric folio stays 0, and the query's "OR 0 = 0" clause then lets every
        ' folio through.
        If IsNumeric(txtDocumRecibNumDoc.Text) Then documento = Convert.ToInt64(txtDocumRecibNumDoc.Text)

        ' Single quotes are doubled so that a quote typed in the RUT or DV stays inside the quoted
        ' SQL literal.
        Dim dvSeguro As String = txtDocumRecibDv.Text.Replace("'", "''")
        Dim rutSeguro As String = txtDocumRecibRut.Text.Replace("'", "''")

        ' The table name is built from the company Rut, so each company reads its own xmlcompras
        ' table. Each filter is paired with a pass-through test: a selected type of 0 matches all
        ' types, and an empty RUT and DV make '-'='-' true for every issuer. The dates are
        ' inserted as text from their default ToString. Dates equal to 01-01-1900 come back as
        ' 'N/A'.
        Dim consulta_sql = String.Format("SELECT C.rut_dv, D.alias_doc, C.tipo_sii, C.numdoc, " & vbCrLf &
                                         "          CONVERT(VARCHAR,C.fecha_emision,103) AS fecha_emision, " & vbCrLf &
                                         "          CASE C.fecha_vencimiento WHEN '01-01-1900' THEN 'N/A' ELSE CONVERT(VARCHAR,C.fecha_vencimiento,103) END AS fecha_vencimiento," & vbCrLf &
                                         "          CASE C.fecha_recepcion_sii WHEN '01-01-1900' THEN 'N/A' ELSE CONVERT(VARCHAR,C.fecha_recepcion_sii,103) END AS fecha_recepcion_sii," & vbCrLf &
                                         "          C.exento, C.neto, C.impto_adic, C.iva, C.total, " & vbCrLf &
                                         "          UPPER(C.razon_social) AS razon_social, " & vbCrLf &
                                         "          C.estado_sii, C.motivo_sii, " & vbCrLf &
                                         "          CONVERT(VARCHAR,C.fecha_recepcion_sii,103) AS fecha_recepcion_sii, " & vbCrLf &
                                         "          C.dte_hash, " & vbCrLf &
                                         "          ISNULL(C.descuento, 0) AS descuento, " & vbCrLf &
                                         "          ISNULL(C.cant_item,0) AS cant_item, " & vbCrLf &
                                         "          ISNULL(C.recargo,0) AS recargo,  " & vbCrLf &
                                         "          (C.neto + C.exento + ISNULL(C.recargo,0) - ISNULL(C.descuento, 0)) AS subtotal" & vbCrLf &
                                         "          FROM facturas.dbo.xmlcompras_{0} AS C " & vbCrLf &
                                         "          INNER JOIN documentos_sii AS D ON C.tipo_sii = D.codsii" & vbCrLf &
                                         "          WHERE fecha_emision BETWEEN '{1}' AND '{2}'" & vbCrLf &
                                         "            AND (tipo_sii = {3} OR {4} = 0)" & vbCrLf &
                                         "            AND (rut_dv = '{5}-{6}' OR '{7}-{8}'='-')" & vbCrLf &
                                         "            AND (C.numdoc = {9} OR {10} = 0)" & vbCrLf &
                                         "        ",
                                         My.DTE.Estructuras.Empresa.mdlEmpresa.Rut, desdeRango, hastaRango, cmbDocumRecibCodsii.SelectedValue, cmbDocumRecibCodsii.SelectedValue, rutSeguro, dvSeguro, rutSeguro, dvSeguro, documento, documento)

        ' With no acknowledgement state selected, the value is empty and no extra condition is
        ' added.
        Dim estado_acuse As String = If(cmbEstadoAcuse.SelectedValue IsNot Nothing, cmbEstadoAcuse.SelectedValue.ToString(), "")

        If Not String.IsNullOrEmpty(estado_acuse) Then
            ' "15" keeps state 15 rows whose reason mentions acceptance or cash payment. "16"
            ' keeps every state 16 row. "RECLAMA" keeps state 15 rows whose reason contains a
            ' claim wording. Any other value adds nothing.
            Select Case estado_acuse
                Case "15"
                    consulta_sql &= " AND C.estado_sii = 15 AND (C.motivo_sii LIKE '%Acepta%' OR C.motivo_sii LIKE '%DTE Pagado al Contado%')"
                Case "16"
                    consulta_sql &= " AND C.estado_sii = 16"
                Case "RECLAMA"
                    consulta_sql &= " AND C.estado_sii = 15 AND ("
                    consulta_sql &= " C.motivo_sii LIKE '%Reclama Contenido del Documento%' OR "
                    consulta_sql &= " C.motivo_sii LIKE '%Reclamo por Falta Parcial de Mercaderías%' OR "
                    consulta_sql &= " C.motivo_sii LIKE '%Reclamo por Falta Total de Mercaderías%' OR "
                    consulta_sql &= " C.motivo_sii LIKE '%Reclama por Falta Total de Mercadería%' OR "
                    consulta_sql &= " C.motivo_sii LIKE '%Reclamo%'"
                    consulta_sql &= ")"
                Case Else
                    ' Opción predeterminada: Mostrar todos los documentos si el estado_acuse no coincide con ningunas opciones anteriores.
            End Select
        End If


        ' Load reads the whole reader into the table before the connection object is disposed.
        dtTbllistar.Load(cBd.obtenerDatos(consulta_sql, 180))
        cBd.Dispose()

        dgvDocumRecib.DataSource = dtTbllistar
        ' Each Compute sums one column over all loaded rows and prints it with N0 in the current
        ' culture. For example, 1234567 shows as "1.234.567" under es-CL.
        txtDocumRecibAdicional.Text = String.Format("{0:N0}", dtTbllistar.Compute("sum(impto_adic) + 0", String.Empty))
        txtDocumRecibTotalDescuentos.Text = String.Format("{0:N0}", dtTbllistar.Compute("sum(descuento) + 0", String.Empty))
        txtDocumRecibTotalMontoIva.Text = String.Format("{0:N0}", dtTbllistar.Compute("sum(iva) + 0", String.Empty))
        txtDocumRecibTotalSubTotal.Text = String.Format("{0:N0}", dtTbllistar.Compute("sum(subtotal) + 0", String.Empty))
        txtDocumRecibTotalTotal.Text = String.Format("{0:N0}", dtTbllistar.Compute("sum(total) + 0", String.Empty))
        txtDocumRecibTotalExento.Text = String.Format("{0:N0}", dtTbllistar.Compute("sum(exento) + 0", String.Empty))
        txtDocumRecibTotalNeto.Text = String.Format("{0:N0}", dtTbllistar.Compute("sum(neto) + 0", String.Empty))
        lblDocumRecibInfo.Text = dtTbllistar.Rows.Count.ToString & " resultado(s)."

    End Sub

    ''' <summary>
    ''' Header clicks (row -1) are ignored. The handler works only when both button columns exist,
    ''' then reads the clicked row's folio, type and issuer RUT for the XML lookup.
    ''' </summary>
    Private Sub dgvDocumRecib_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDocumRecib.CellContentClick

        If e.RowIndex = -1 Then Return

        Dim dgv As DataGridView = TryCast(sender, DataGridView)

        If dgv.Columns("dgvDocumRecibDte") Is Nothing Then Exit Sub

        If dgv.Columns("dgvDocumRecibDescaXml") Is Nothing Then Exit Sub

        Dim folio As String = dgv.Item(dgvDocumRecibFolio.Name, e.RowIndex).Value.ToString
        Dim codsii As String = dgv.Item(dgvDocumRecibCodsii.Name, e.RowIndex).Value.ToString
        Dim rut As String = dgv.Item(dgvDocumRecibRut.Name, e.RowIndex).Value.ToString

        ' The DTE button opens a fixed base address followed by the company rut, zero-padded to
        ' nine digits, and the row's hash. For example, 7654321 becomes "007654321". Process.Start
        ' hands that address to the system's default handler.
        If dgv.CurrentCell.OwningColumn.Name = "dgvDocumRecibDte" Then

            Dim UrlImagenes As String = "http://dte.example/pdf/dteCompra/"
            Dim rut1 As String = rutempresa.ToString.PadLeft(9, "0")
            Dim existeRegistro As String = UrlImagenes & (rut1 & dgv.CurrentRow.Cells(dgvDocumRecibHash.Name).Value.ToString)

            Process.Start(existeRegistro)

        End If

        ' The XML button fetches the stored bytes and an optional URL for the clicked row. When a
        ' URL exists, the downloaded content replaces the stored bytes.
        If e.ColumnIndex = dgv.Columns("dgvDocumRecibDescaXml").Index Then

            Dim cbd As New BD(cnxGlobalProducion)

            Try
                Dim consulta = String.Format("SELECT dte_xml, dte_xml_url FROM xmlcompras_{0} " &
                                        "WHERE tipo_sii = {1} AND numdoc = {2} AND rut_dv = '{3}'", rutempresa, codsii, folio, rut.Replace("'", "''"))
                ' The reader is disposed by Using before the Finally block disposes cbd.
                Using rdExiste As SqlDataReader = cbd.obtenerDatos(consulta, 180)

                If rdExiste IsNot Nothing AndAlso rdExiste.Read Then

                    Dim contenidoArchivo As Byte() = TryCast(rdExiste("dte_xml"), Byte())
                    Dim dte_url As String = Nothing

                    Try

                        ' GetOrdinal raises an error when the table has no dte_xml_url column, and
                        ' the inner Try turns that into "no URL".
                        Dim ordUrl As Integer = rdExiste.GetOrdinal("dte_xml_url")

                        If Not rdExiste.IsDBNull(ordUrl) Then

                            dte_url = rdExiste.GetString(ordUrl)

                        End If

                    Catch
                        ' Si el campo no existe o hay error, lo dejamos en Nothing
                    End Try

                    ' Si hay URL, se descarga el archivo
                    If Not String.IsNullOrEmpty(dte_url) Then

                        Using client As New Net.WebClient()

                            contenidoArchivo = client.DownloadData(dte_url)

                        End Using

                    End If

                    ' The file always goes to the same name in the temp folder, so each download
                    ' overwrites the previous one before it is opened through ExecuteCommand.
                    Dim rutaArchivo As String = Path.Combine(Path.GetTempPath, "DescargasXml.xml")
                    File.WriteAllBytes(rutaArchivo, contenidoArchivo)
                    ExecuteCommand(String.Format("start iexplore ""{0}""", rutaArchivo))

                End If
                End Using

            Catch ex As Exception

                ' Any failure in the query, the download or the file write ends here with one
                ' generic message.
                MsgBox("Estimado usuario el XML no esta disponible en este momento.")

            Finally
                cbd.Dispose()
            End Try

        End If


        ' The acuse button opens the reason detail only for states 15 and 16, the same codes
        ' BtnEstadoAcuse_BeforeCellPaint leaves clickable. A missing reason is passed as an empty
        ' string.
        If dgvDocumRecib.Columns(e.ColumnIndex).Name = "acuse" Then


            Dim estadoSiiValue = dgvDocumRecib.Rows(e.RowIndex).Cells("dgvDocumRecibEstadoSii").Value

            Dim estadoSii As Integer = 0

            If estadoSiiValue IsNot Nothing AndAlso Integer.TryParse(estadoSiiValue.ToString(), estadoSii) Then

                ' Comparar con 15 o 16
                If estadoSii = 15 OrElse estadoSii = 16 Then

                    Dim motivoSiiValue = If(dgvDocumRecib.Rows(e.RowIndex).Cells("dgvDocumRecibMotivoSii").Value, "").ToString()

                    Using frm As New FrmDetalleAcuse(motivoSiiValue)

                        frm.ShowDialog()

                    End Using

                End If

            End If

        End If


    End Sub

    Private Sub txtDocumRecibNumDoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDocumRecibNumDoc.KeyPress
        ' Enter is a control character, so it both runs the filter and passes the digit-only check
        ' below.
        If e.KeyChar = ChrW(Keys.Enter) Then btnDocumRecibFiltrar.PerformClick()
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The value returned by the search dialog's ShowDialog is used as the chosen customer's rut,
    ''' and 0 means nothing was chosen. The DV box is then filled from dv applied to that rut.
    ''' </summary>
    Private Sub txtDocumRecibDv_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtDocumRecibDv.ButtonCustomClick
        codigocte = 0
        Dim busquedadeclientes As New PrixusAyudantes.AyuClientes(StrCon, "", PrixusAyudantes.AyuClientes.enumTipoBusqueda.Clientes, "0", Nothing)
        codigocte = busquedadeclientes.ShowDialog

        If codigocte = 0 Then Exit Sub
        txtDocumRecibRut.Tag = 1
        txtDocumRecibRut.Text = codigocte
        txtDocumRecibDv.Text = dv(txtDocumRecibRut.Text)
        txtDocumRecibRut.Focus()
    End Sub

    ''' <summary>
    ''' Copies the visible grid columns to a new Excel sheet. Row 1 holds the upper-cased headers,
    ''' and data starts at row 2. Sheet columns follow DisplayIndex + 1, so their order matches what
    ''' the user sees: the first data row in the column displayed fourth lands in cell (2,5).
    ''' </summary>
    Private Sub btnDocumRecibExportar_click(sender As Object, e As EventArgs) Handles btnDocumRecibExportar.Click
        System.Windows.Forms.Application.DoEvents()
        Dim excel_app As New Microsoft.Office.Interop.Excel.Application

        Dim excel_libro As Microsoft.Office.Interop.Excel.Workbook
        Dim excel_sheet As Microsoft.Office.Interop.Excel.Worksheet

        Try
            excel_libro = excel_app.Workbooks.Add()
            excel_sheet = excel_libro.Worksheets.Add()

            Dim columnas As Integer = dgvDocumRecib.ColumnCount
            Dim filas As Integer = dgvDocumRecib.RowCount
            For Each columna As DataGridViewColumn In dgvDocumRecib.Columns
                If Not columna.Visible Then
                    Continue For
                End If
                Dim col As Long = columna.DisplayIndex

                excel_sheet.Cells(1, col + 1) = dgvDocumRecib.Columns(columna.Index).HeaderText.ToUpper
            Next

            For Each fila As DataGridViewRow In dgvDocumRecib.Rows

                For i = 0 To columnas - 1
                    If Not dgvDocumRecib.Columns(i).Visible Then
                        Continue For
                    End If
                    Dim col As Long = dgvDocumRecib.Columns(i).DisplayIndex
                    ' Grid columns 3 to 5, by index, are treated as dates and written as
                    ' dd/MM/yyyy text unless the cell holds "N/A", which is copied unchanged.
                    If i = 3 Or i = 4 Or i = 5 Then
                        If dgvDocumRecib.Rows(fila.Index).Cells(i).Value.ToString <> "N/A" Then
                            excel_sheet.Cells(fila.Index + 2, col + 1) = Convert.ToDateTime(dgvDocumRecib.Rows(fila.Index).Cells(i).Value).ToString("dd/MM/yyyy")
                        Else
                            excel_sheet.Cells(fila.Index + 2, col + 1) = dgvDocumRecib.Rows(fila.Index).Cells(i).Value
                        End If

                    Else
                        excel_sheet.Cells(fila.Index + 2, col + 1) = dgvDocumRecib.Rows(fila.Index).Cells(i).Value
                    End If
                Next
            Next

            CType(excel_sheet.Rows.Item(1), Microsoft.Office.Interop.Excel.Range).Font.Bold = 1
            CType(excel_sheet.Rows.Item(1), Microsoft.Office.Interop.Excel.Range).HorizontalAlignment = 3
            excel_sheet.Columns.AutoFit()
            ' Excel is made visible and left open for the user, so the workbook is not saved or
            ' closed here.
            With excel_app
                .Application.Visible = True
            End With

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "error al exportar a excel")
        Finally
            ' Forcing a collection and then FinalReleaseComObject drops the COM references the
            ' export held. Errors raised during that release are only shown in a message box.
            Try
                GC.Collect()
                GC.WaitForPendingFinalizers()
                Runtime.InteropServices.Marshal.FinalReleaseComObject(excel_libro)
                Runtime.InteropServices.Marshal.FinalReleaseComObject(excel_sheet)
                Runtime.InteropServices.Marshal.FinalReleaseComObject(excel_app)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Try
    End Sub

#End Region

#Region "LIBRO DE COMPRAS RCOF"

    ''' <summary>
    ''' A tab that is already visible is only selected, so the handlers below are attached once per
    ''' opening. btnRcofCerrar_Click detaches them when the tab closes.
    ''' </summary>
    Private Sub BtnListarRcof_Click(sender As Object, e As EventArgs) Handles btnListarRcof.Click

        If stiRCOF.Visible Then
            SuperTabControl1.SelectedTab = stiRCOF
            Exit Sub
        End If

        stiRCOF.Visible = True
        SuperTabControl1.SelectedTab = stiRCOF

        ' With AutoGenerateColumns off, only the columns defined on the grid are shown.
        dgvRcofDetalles.AutoGenerateColumns = False
        dgvRcofDetalles.DefaultCellStyle.Font = New Drawing.Font("Arial", 8)
        dgvRcofDetalles.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font("Arial", 8)

        ' Setting the index before the AddHandler calls keeps it from firing FiltrarRcof a second
        ' time. The explicit call right after it then does the first load.
        cmbRcofEstadoSii.SelectedIndex = 0
        FiltrarRcof(New Object, New System.EventArgs)

        AddHandler chxRcofAyer.CheckedChanged, AddressOf FiltrarRcof
        AddHandler chxRcofHoy.CheckedChanged, AddressOf FiltrarRcof
        AddHandler chxRcofMesActual.CheckedChanged, AddressOf FiltrarRcof
        AddHandler chxRcofMesAnterior.CheckedChanged, AddressOf FiltrarRcof
        AddHandler chxRcofPeriodoActual.CheckedChanged, AddressOf FiltrarRcof
        AddHandler chxRcofPeriodoAnterior.CheckedChanged, AddressOf FiltrarRcof
        AddHandler chxRcofListarPorSecuenciaMasAlta.CheckedChanged, AddressOf FiltrarRcof
        AddHandler cmbRcofEstadoSii.SelectedIndexChanged, AddressOf FiltrarRcof
        AddHandler btnRcofFiltrar.Click, AddressOf FiltrarRcof

    End Sub

    ''' <summary>
    ''' Hiding the tab and removing the same nine handlers lets the next BtnListarRcof_Click attach
    ''' a single fresh set.
    ''' </summary>
    Private Sub btnRcofCerrar_Click(sender As Object, e As EventArgs) Handles btnRcofCerrar.Click
        stiRCOF.Visible = False

        RemoveHandler chxRcofAyer.CheckedChanged, AddressOf FiltrarRcof
        RemoveHandler chxRcofHoy.CheckedChanged, AddressOf FiltrarRcof
        RemoveHandler chxRcofMesActual.CheckedChanged, AddressOf FiltrarRcof
        RemoveHandler chxRcofMesAnterior.CheckedChanged, AddressOf FiltrarRcof
        RemoveHandler chxRcofPeriodoActual.CheckedChanged, AddressOf FiltrarRcof
        RemoveHandler chxRcofPeriodoAnterior.CheckedChanged, AddressOf FiltrarRcof
        RemoveHandler chxRcofListarPorSecuenciaMasAlta.CheckedChanged, AddressOf FiltrarRcof
        RemoveHandler cmbRcofEstadoSii.SelectedIndexChanged, AddressOf FiltrarRcof
        RemoveHandler btnRcofFiltrar.Click, AddressOf FiltrarRcof
    End Sub
#End Region

End Class
