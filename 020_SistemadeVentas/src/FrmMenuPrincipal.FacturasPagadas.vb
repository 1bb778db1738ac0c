' Handles the main menu's paid-invoices tab and several smaller menu actions. Opening the tab
' fills the document, payment-code and condition combos. filtrarFacturasPagadas then builds a
' filter dictionary from the on-screen controls, asks unEncabezado for a DataSet and binds its
' first table to the grid. FormatGridFacturasPagadas and CalculaTotalesFacturasPagadas then shape
' the columns and fill the three total boxes. The tab item's Tag and the grid's Tag act as loaded
' and loading markers shared by these handlers, while the remaining handlers open web links, pick
' clients through a lookup dialog, open a double-clicked invoice, show other forms and refresh
' dispatch-guide SII states.
#Region "Imports"
Imports System.Data.SqlClient
Imports System.Globalization
Imports DevComponents.Editors
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports Peldarex.Facturacion.DTE
Imports Sistema_de_Ventas.Es.FacturaElectronica.Clases.DTE.Generales
Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports DevComponents.Editors.DateTimeAdv
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Impresion.Core
Imports Sistema_de_Ventas.Es.FacturaElectronica.ClasesDesUti
Imports System.Diagnostics
Imports System.Drawing.Printing
Imports System.Linq
Imports ObleVo
Imports Peldarex.Facturacion.DTE.RegistroCompraVenta
#End Region

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Declaraciones"

#End Region

#Region "Controles"

#End Region

#Region "Facturas_Pagadas"

    'Carga Pestanas con Facturas Pagadas Filtradas
    Private Sub btnFacturasPagadas_Click(sender As Object, e As EventArgs) Handles btnFacturasPagadas.Click

        ' Never assigned here, so both keep Date's default value when they are copied into filtro
        ' below.
        Dim fecini As Date
        Dim fecfin As Date

        ' If the tab is already showing and was loaded (Tag is set to 1 below and reads back as
        ' "1"), the handler only switches to it and keeps the current results; closing the tab
        ' merely hides it, so the next click reloads everything.
        If SuperTabItemFacturasPagadas.Visible And SuperTabItemFacturasPagadas.Tag.ToString = "1" Then
            SuperTabControl1.SelectedTab = SuperTabItemFacturasPagadas
            Return
        End If

        Call CargaDocumentosFacturasPagadas()
        CargaCondicionPagoFacturasPagadas()
        ' The condition combo is filled on the line above because setting SelectedIndex 2 needs at
        ' least three items.
        cmbCondicionFacturasPagadas.SelectedIndex = 2 'Plazos

        ' The default period is all dates; filtrarFacturasPagadas reads these checkboxes through a
        ' Select Case True chain.
        chkTodosFacturasPagadas.Checked = True
        chkRangoFacturasPagadas.Checked = False

        SuperTabItemFacturasPagadas.Tag = 1
        SuperTabItemFacturasPagadas.Text = "Facturas Pagadas"

        SuperTabItemFacturasPagadas.Visible = True

        ' Resets the form-level filtro dictionary with zero defaults; filtrarFacturasPagadas
        ' builds a separate local dictionary from the controls.
        filtro.Clear()
        filtro("rut") = 0
        filtro("tipodoc") = 0
        filtro("codpag") = 0
        filtro("fecini") = fecini
        filtro("fecfin") = fecfin
        filtro("condicion") = 0

        filtrarFacturasPagadas()

    End Sub

    ''' <summary>
    ''' Runs the paid-invoices query with the current filter controls and rebinds the grid. The
    ''' period comes from the first checked option in the order range, current month, previous
    ''' month, all; if none is checked, both dates stay at Date's default.
    ''' </summary>
    Private Sub filtrarFacturasPagadas()

        Dim cultura As CultureInfo = CultureInfo.CurrentCulture
        Dim Pais As String = cultura.EnglishName
        Dim filtro As New Dictionary(Of String, String)
        Dim fecini As Date
        Dim fecfin As Date
        Dim dtsDatosResultado As DataSet
        Dim condicion As Boolean = True

        ' Select Case True takes the first Case whose checkbox is True, so when several are
        ' checked the earlier one wins.
        Select Case condicion
            Case chkRangoFacturasPagadas.Checked
                fecini = dtpFecIniFacturasPagadas.Value
                fecfin = dtpFecFinFacturasPagadas.Value
            Case chkMesActualFacturasPagadas.Checked
                ' Day 0 of the next month is the last day of this one; in month 12, DateSerial(y,
                ' 13, 0) rolls over to day 31 of month 12 of year y.
                fecini = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
                fecfin = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
            Case chkMesAnteriorFacturasPagadas.Checked
                fecini = Date.Now
                ' Stepping back one month first keeps the year rollover right: from month 1 it
                ' lands in month 12 of the previous year, and then the first and last days of that
                ' month are derived as above.
                fecini = DateAdd("m", -1, fecini)
                fecini = DateSerial(Year(fecini), Month(fecini) + 0, 1)
                fecfin = DateSerial(Year(fecini), Month(fecini) + 1, 0)
            Case chkTodosFacturasPagadas.Checked
                ' All mode spans from year 1900 up to Date.MaxValue.
                fecini = DateSerial(1900, 1, 1)
                fecfin = Date.MaxValue
        End Select

        ' A blank RUT box sends 0, and IIf evaluates both branches, so Value is read even when the
        ' text is blank; every entry is stored as a string because the dictionary is (String,
        ' String).
        filtro("rut") = IIf(txtRutFacturasPagadas.Text.Trim <> "", txtRutFacturasPagadas.Value, 0)
        filtro("tipodoc") = cmbDocFacturasPagadas.SelectedValue
        filtro("codpag") = cmbCodPagFacturasPagadas.SelectedValue
        filtro("fecini") = fecini
        filtro("fecfin") = fecfin
        ' condicion carries the combo's index, not its text; the tab opens with index 2.
        filtro("condicion") = cmbCondicionFacturasPagadas.SelectedIndex

        ' Tag 0 marks the grid as loading and is set back to 1 at the end; clearing DataSource
        ' drops the previous rows and bound columns before the query.
        dgvFacturasPagadas.Tag = 0
        dgvFacturasPagadas.BackgroundColor = Color.White
        dgvFacturasPagadas.DataSource = Nothing
        lbInfoFacturasPagadas.Text = "Cargando Datos Espere un Momento ... "
        ' Lets the waiting label repaint before the blocking query call.
        System.Windows.Forms.Application.DoEvents()

        dtsDatosResultado = unEncabezado.Lista_FacturasPagadas(filtro)

        ' When no table comes back, the grid stays empty and the count below reports 0 results.
        If dtsDatosResultado.Tables.Count > 0 Then
            dgvFacturasPagadas.DataSource = dtsDatosResultado.Tables(0)
            SuperTabItemFacturasPagadas.Visible = True
            SuperTabControl1.SelectedTab = SuperTabItemFacturasPagadas

            ' The button column is unbound and survives rebinding, so the check adds it only once
            ' across repeated filter runs.
            If dgvFacturasPagadas.Columns("Detalle") Is Nothing Then

                Dim BtnDetalle As New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn()
                BtnDetalle.Name = "Detalle"
                BtnDetalle.HeaderText = "Detalle"
                BtnDetalle.Text = "Ver"
                BtnDetalle.Width = 55
                BtnDetalle.UseColumnTextForButtonValue = True
                BtnDetalle.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvFacturasPagadas.Columns.Add(BtnDetalle)

            End If

            ' Formatting runs before the totals, so the new-row placeholder is already switched
            ' off when the rows are summed.
            Call FormatGridFacturasPagadas()
            Call CalculaTotalesFacturasPagadas()

        End If

        lbInfoFacturasPagadas.Text = Format(dgvFacturasPagadas.RowCount, "N0") & " Resultados"

        dgvFacturasPagadas.Tag = 1

    End Sub

    ''' <summary>
    ''' Hides every column, then shows and orders only the columns listed here. Each named column
    ''' must exist in the bound table; a missing name returns Nothing and its With block fails.
    ''' </summary>
    Private Sub FormatGridFacturasPagadas()

        Dim unDGV As DevComponents.DotNetBar.Controls.DataGridViewX
        Dim Col As DataGridViewColumn
        Dim cultura As CultureInfo = CultureInfo.CurrentCulture
        Dim Pais As String = cultura.EnglishName
        Dim Formato As String = "N0"

        unDGV = dgvFacturasPagadas

        unDGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        unDGV.ColumnHeadersVisible = True
        unDGV.AllowUserToOrderColumns = True
        unDGV.AllowUserToResizeRows = False
        unDGV.AllowUserToResizeColumns = True
        unDGV.ScrollBars = ScrollBars.Both
        unDGV.BorderStyle = BorderStyle.FixedSingle
        unDGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        unDGV.DisplayedRowCount(True)
        unDGV.Font = New System.Drawing.Font("Tahoma", 8)
        unDGV.MultiSelect = False
        unDGV.RowHeadersVisible = False
        unDGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        unDGV.BackgroundColor = Color.White
        unDGV.AllowUserToAddRows = False

        For Each Col In unDGV.Columns
            Col.Visible = False
        Next

        unDGV.AutoResizeColumnHeadersHeight()

        ' Money columns get two decimals when the sales parameters allow decimals and whole
        ' numbers otherwise.
        If ParametrosVen.PermitirDecimales Then
            Formato = "N2"
        End If

        ' A culture English name such as "Spanish (Panama)" selects the RUC column; any other
        ' culture shows the RUT column.
        If Pais.Contains("Panama") Then
            With unDGV.Columns("RucCliente")
                .Width = 125
                .HeaderText = "Ruc"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 0
            End With
        Else
            With unDGV.Columns("RutCliente")
                .Width = 85
                .HeaderText = "Rut"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 0
            End With
        End If

        With unDGV.Columns("nomcte")
            .Width = 85
            .HeaderText = "Nombre"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Visible = True
            .DisplayIndex = 1
        End With

        ' codsii keeps display slot 2 but stays hidden; slot 10 is never assigned, so estado sits
        ' at 11 and Detalle at 12.
        With unDGV.Columns("codsii")
            .Width = 80
            .HeaderText = "Tipo Docto."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = False
            .DisplayIndex = 2
        End With

        With unDGV.Columns("alias_doc")
            .Width = 90
            .HeaderText = "Docto."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 3
        End With

        With unDGV.Columns("numinv")
            .Width = 100
            .HeaderText = "Num. Docto."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 4
        End With

        With unDGV.Columns("fecdoc")
            .Width = 80
            .HeaderText = "Fec. Docto."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            .DisplayIndex = 5
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With

        With unDGV.Columns("fecven")
            .Width = 80
            .HeaderText = "Fec. Ven."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            .DisplayIndex = 6
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With

        With unDGV.Columns("total")
            .Width = 110
            .HeaderText = "Total"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DefaultCellStyle.Format = Formato
            .DisplayIndex = 7
        End With

        With unDGV.Columns("montoPagado")
            .Width = 110
            .HeaderText = "Monto Pagado"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DefaultCellStyle.Format = Formato
            .DisplayIndex = 8
        End With

        With unDGV.Columns("saldo")
            .Width = 110
            .HeaderText = "Saldo"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DefaultCellStyle.Format = Formato
            .DisplayIndex = 9
        End With

        With unDGV.Columns("estado")
            .Width = 120
            .HeaderText = "Estado"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 11
        End With

        ' coddoc and origen stay bound but hidden because the double-click handler reads them from
        ' the row.
        With unDGV.Columns("coddoc")
            .ReadOnly = True
            .Visible = False
        End With

        With unDGV.Columns("origen")
            .ReadOnly = True
            .Visible = False
        End With

        With unDGV.Columns("codcen")
            .ReadOnly = True
            .Visible = False
        End With

        With unDGV.Columns("Detalle")
            .Visible = True
            .DisplayIndex = 12
        End With

    End Sub

    Private Sub btnFiltrarFacturasPagadas_Click(sender As Object, e As EventArgs) Handles btnFiltrarFacturasPagadas.Click

        Call filtrarFacturasPagadas()

    End Sub

    ''' <summary>
    ''' Only hides the tab; its Tag stays 1, but the visibility check in btnFacturasPagadas_Click
    ''' still forces a reload next time.
    ''' </summary>
    Private Sub btnFacturasPagadasCerrar_Click(sender As Object, e As EventArgs) Handles btnFacturasPagadasCerrar.Click

        SuperTabItemFacturasPagadas.Visible = False

    End Sub

    Private Sub btnExportarFacturasPagadas_Click(sender As Object, e As EventArgs) Handles btnExportarFacturasPagadas.Click
        ExportarGrilla(dgvFacturasPagadas, sender, False, "")
    End Sub

    ''' <summary>
    ''' Sums the total, paid and balance cells of every grid row and shows each sum with 0 or 2
    ''' decimals. For example, totals 1000 and 2500.5 with decimals allowed show as 3,500.50 under a
    ''' culture that groups with commas.
    ''' </summary>
    Private Sub CalculaTotalesFacturasPagadas()

        Dim wtot As String = 0
        Dim wpag As String = 0
        Dim wsal As String = 0
        Dim wdec As Integer = 0

        If ParametrosVen.PermitirDecimales Then
            wdec = 2
        End If

        ' Runs right after binding, so it covers exactly the filtered rows, and AllowUserToAddRows
        ' is already off, so no blank new row is converted.
        For Each fila As DataGridViewRow In dgvFacturasPagadas.Rows
            wtot = Convert.ToDouble(fila.Cells("total").Value) + wtot
            wpag = Convert.ToDouble(fila.Cells("montoPagado").Value) + wpag
            wsal = Convert.ToDouble(fila.Cells("saldo").Value) + wsal
        Next

        txtTotalFacturasPagadas.Text = FormatNumber(wtot, wdec)
        txtPagadoFacturasPagadas.Text = FormatNumber(wpag, wdec)
        txtSaldoFacturasPagadas.Text = FormatNumber(wsal, wdec)

    End Sub

#End Region

#Region "Cotizaciones"

    ''' <summary>
    ''' Opens the row's url with the system's default handler when the BotonWeb button is clicked.
    ''' </summary>
    Private Sub DgvListaCotizaciones_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvListaCotizaciones.CellContentClick

        ' Header clicks have row index -1 and carry no row data.
        If e.RowIndex = -1 Then Return

        Dim dataGrid As DevComponents.DotNetBar.Controls.DataGridViewX = TryCast(sender, DevComponents.DotNetBar.Controls.DataGridViewX)

        If dataGrid.CurrentCell.OwningColumn.Name = "BotonWeb" Then
            If dataGrid.Columns.Contains("url") Then
                Dim url As String = dataGrid.CurrentRow?.Cells("url")?.Value

                ' Empty or whitespace urls are skipped, so Process.Start is only called with text
                ' to open.
                If Not IsNothing(url) AndAlso Not String.IsNullOrWhiteSpace(url) Then
                    Process.Start(dataGrid.CurrentRow.Cells("url").Value)
                End If
            End If
        End If
    End Sub

#End Region

#Region "Pedidos"

    ''' <summary>
    ''' Follows the same rule as the quotations grid: the header row is ignored, only the BotonWeb
    ''' column reacts, and only a non-blank url is opened.
    ''' </summary>
    Private Sub DgvListaPedidos_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvListaPedidos.CellContentClick
        If e.RowIndex = -1 Then Return

        Dim dataGrid As DevComponents.DotNetBar.Controls.DataGridViewX = TryCast(sender, DevComponents.DotNetBar.Controls.DataGridViewX)

        If dataGrid.CurrentCell.OwningColumn.Name = "BotonWeb" Then
            If dataGrid.Columns.Contains("url") Then
                Dim url As String = dataGrid.CurrentRow?.Cells("url")?.Value

                If Not IsNothing(url) AndAlso Not String.IsNullOrWhiteSpace(url) Then
                    Process.Start(dataGrid.CurrentRow.Cells("url").Value)
                End If
            End If
        End If
    End Sub

#End Region

#Region "Validación Cliente"

    ''' <summary>
    ''' Opens the client lookup dialog and takes its ShowDialog result as the chosen client code; 0
    ''' means no client was chosen and leaves the boxes untouched.
    ''' </summary>
    Private Sub txtDigcteCot_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtDigcteCot.ButtonCustomClick

        Dim ventana As PeldarexAyudantes.AyuClientes

        codigocte = 0
        ventana = New PeldarexAyudantes.AyuClientes(StrCon, "", PeldarexAyudantes.AyuClientes.enumTipoBusqueda.Todos, "0", Nothing)
        codigocte = ventana.ShowDialog()

        If codigocte = 0 Then
            Return
        End If

        ' Writes the chosen code into the RUT box and its check digit, computed by dv, into the
        ' digit box.
        txtRutcteCot.Tag = 1
        txtRutcteCot.Text = codigocte
        txtDigcteCot.Text = dv(txtRutcteCot.Value)
        txtRutcteCot.Focus()

    End Sub

    ''' <summary>
    ''' Runs the same lookup for the paid-invoices filter; the chosen code lands in
    ''' txtRutFacturasPagadas and is read by the next filter run.
    ''' </summary>
    Private Sub txtDvFacturasPagadas_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtDvFacturasPagadas.ButtonCustomClick

        Dim ventana As PeldarexAyudantes.AyuClientes

        codigocte = 0
        ventana = New PeldarexAyudantes.AyuClientes(StrCon, "", PeldarexAyudantes.AyuClientes.enumTipoBusqueda.Todos, "0", Nothing)
        codigocte = ventana.ShowDialog()

        If codigocte = 0 Then
            Return
        End If

        txtRutFacturasPagadas.Tag = 1
        txtRutFacturasPagadas.Text = codigocte
        txtDvFacturasPagadas.Text = dv(txtRutFacturasPagadas.Text)
        txtRutFacturasPagadas.Focus()

    End Sub

    ''' <summary>
    ''' Pressing F4 in either the RUT box or the check-digit box opens the client lookup.
    ''' </summary>
    Private Sub txtRutFacturasPagadas_KeyDown(sender As Object, e As KeyEventArgs) Handles txtRutFacturasPagadas.KeyDown

        If e.KeyCode = Keys.F4 Then
            txtDvFacturasPagadas.PerformButtonCustomClick()
        End If

    End Sub

    Private Sub txtDvFacturasPagadas_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDvFacturasPagadas.KeyDown

        If e.KeyCode = Keys.F4 Then
            txtDvFacturasPagadas.PerformButtonCustomClick()
        End If

    End Sub

    ''' <summary>
    ''' Opens the double-clicked invoice: origen 2 goes to abrirBoleta and any other origen to
    ''' abrirDocumento, both with coddoc and numinv. The info label's text is parked in its Tag and
    ''' restored in Finally, so it comes back even when opening fails.
    ''' </summary>
    Private Sub dgvFacturasPagadas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFacturasPagadas.CellDoubleClick
        Dim coddoc As Integer

        Try

            abreDoc = True

            LblInfoDoc.Tag = LblInfoDoc.Text

            ' Header row or column clicks (index -1) are ignored.
            If e.RowIndex >= 0 Then
                If e.ColumnIndex >= 0 Then

                    LblInfoDoc.Tag = LblInfoDoc.Text
                    LblInfoDoc.Text = "Abriendo Documento..."
                    coddoc = dgvFacturasPagadas.Rows(e.RowIndex).Cells("coddoc").Value
                    folio = dgvFacturasPagadas.Rows(e.RowIndex).Cells("numinv").Value

                    If dgvFacturasPagadas.Rows(e.RowIndex).Cells("origen").Value = 2 Then
                        abrirBoleta(coddoc, 10, folio, "", False, 2)
                    Else
                        abrirDocumento(coddoc, 10, folio)
                    End If

                End If
            End If
        Catch ex As Exception
            ' Errors are shown to the user in an alert rather than rethrown.
            Alerta_Msgbox("Al Abrir Documento " & ex.Message, "Alerta")
        Finally
            LblInfoDoc.Text = LblInfoDoc.Tag
        End Try

        LblInfoDoc.Text = LblInfoDoc.Tag

    End Sub

#End Region

#Region "Formulario"

    ''' <summary>
    ''' BeginInvoke queues the ribbon width adjustment on the message loop, so it runs after the
    ''' Shown handler returns.
    ''' </summary>
    Private Sub FrmMenuPrincipal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BeginInvoke(New MethodInvoker(AddressOf AjustarAnchoRibbonBarInformes))
    End Sub

#End Region

#Region "Modo Auto Servicio"

    ''' <summary>
    ''' Uses the form's default instance; calling Show and then Activate brings it to the front if
    ''' it is already open.
    ''' </summary>
    Private Sub BtnModoAutoServicio_Click(sender As Object, e As EventArgs) Handles BtnModoAutoServicio.Click

        FrmIngresoAutoServicio.WindowState = FormWindowState.Maximized
        FrmIngresoAutoServicio.Show()
        FrmIngresoAutoServicio.Activate()
    End Sub

#End Region

#Region "Consulta de Precios"

    Private Sub BtnConsultaPrecio_Click(sender As Object, e As EventArgs) Handles BtnConsultaPrecio.Click

        FrmConsultaPrecios.WindowState = FormWindowState.Maximized
        FrmConsultaPrecios.Show()

        FrmConsultaPrecios.Activate()

    End Sub

#End Region

#Region "Impresion de Articulos"

    ''' <summary>
    ''' Here the window state is set after Show, bringing the form back from minimized or maximized.
    ''' </summary>
    Private Sub BtnImprimirArticulos_Click(sender As Object, e As EventArgs) Handles BtnImprimirArticulos.Click

        FrmEtiquetasArticulo.Show()
        FrmEtiquetasArticulo.Activate()
        FrmEtiquetasArticulo.WindowState = FormWindowState.Normal

    End Sub

#End Region

#Region "Menu Soltarix"

    Private Sub BtnMenuSoltarix_Click(sender As Object, e As EventArgs) Handles BtnMenuSoltarix.Click
        FrmMenuSoltaRix.Show()
        FrmMenuSoltaRix.Activate()
    End Sub

#End Region

#Region "Estado Sii Guias de Despacho"

    Private Sub btnActualizaEstadoSIIGuias_Click(sender As Object, e As EventArgs) Handles btnActualizaEstadoSIIGuias.Click
        Dim stcSql As String
        Dim unBaseDeDatos As New BD(StrCon)

        ' The company RUT is embedded as a string literal with every single quote doubled, so the
        ' value stays inside its quotes.
        stcSql = String.Format("EXEC sp_venActualizarEstadosVenDte '{0}'", Replace(My.DTE.Estructuras.Empresa.mdlEmpresa.Rut, "'", "''"))
        unBaseDeDatos.EjecutaQuery(stcSql)
        ' Re-runs the guide filter only when DgvListaGuias.Tag is set.
        If Not IsNothing(DgvListaGuias.Tag) Then Filtrar_Guias()
    End Sub

#End Region

#Region "Despachar"

    Private Sub BtnDespachar_ItemClick(sender As Object, e As EventArgs) Handles BtnDespachar.ItemClick

    End Sub

#End Region

End Class
