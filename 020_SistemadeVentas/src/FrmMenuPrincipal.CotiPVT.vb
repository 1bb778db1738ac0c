' Lists sales-coordination quotations, adds keyboard and focus behaviour to the document filter
' fields, resizes the reports ribbon bar and starts grid exports. Filtrar_CotiPVT turns the date
' options and filter controls into a string dictionary and passes it to
' unEncabezadoCot.Lista_Cotizaciones_PVT. It binds the first returned table and then calls
' FormatGridCotiPVT, which finds the bound columns by name. ExportarGrilla asks for a target file,
' stores the grid in the dgvexcel field and starts a new BackgroundWorker whose DoWork hands that
' field to GridAExcel. A call made while that worker is busy cancels it instead of starting
' another.
Imports System.ComponentModel
Imports System.Web
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports stimulsoft.Report
Imports PeldarexUtiles
Imports ClosedXML.Excel
Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Coordinación de Ventas"
    ''' <summary>
    ''' Finds columns by name, so it must run after the table is bound, and every listed column must
    ''' exist in it; otherwise the lookup returns Nothing and the With block throws.
    ''' </summary>
    Private Sub FormatGridCotiPVT()
        With DgvListaCotiPVT
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .ScrollBars = ScrollBars.Both
            .AllowUserToAddRows = False
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        ' Every column is hidden first, so only the fifteen columns configured below are shown, in
        ' the DisplayIndex order set on each.
        For Each columna As DataGridViewColumn In DgvListaCotiPVT.Columns
            columna.Visible = False
        Next

        With DgvListaCotiPVT.Columns("numdoc")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .HeaderText = "N° Cotizacion"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 0
            ' A frozen first column keeps the quotation number on screen while the grid scrolls
            ' horizontally.
            .Frozen = True
        End With

        With DgvListaCotiPVT.Columns("referencias")
            ' Fill columns share the width the other columns leave over; referencias and nomcte
            ' both have weight 50, so each gets half.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .FillWeight = 50
            .HeaderText = "Referencias"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 1
        End With

        With DgvListaCotiPVT.Columns("Estadoped")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .HeaderText = "Estado"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 2
        End With

        With DgvListaCotiPVT.Columns("orden_compra")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            .HeaderText = "Orden Compra"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 3
        End With

        With DgvListaCotiPVT.Columns("fecha_ingreso")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 80
            .HeaderText = "Fecha Ingreso"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' The quoted slashes are literal, so the cells show "/" whatever date separator the
            ' current culture uses.
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy HH:mm"
            .Visible = True
            .DisplayIndex = 4
        End With

        With DgvListaCotiPVT.Columns("fecha_Validez")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            .HeaderText = "Fecha Validez"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
            .Visible = True
            .DisplayIndex = 5
        End With

        With DgvListaCotiPVT.Columns("RutCliente")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            .HeaderText = "Rut Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 6
        End With

        With DgvListaCotiPVT.Columns("nomcte")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .FillWeight = 50
            .MinimumWidth = 100
            .HeaderText = "Nombre Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 7
        End With

        With DgvListaCotiPVT.Columns("subtotal")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            .HeaderText = "Sub-Total"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' With decimals allowed, 1234.5 shows as 1,234.50; without, it rounds to 1,235
            ' (separators follow the culture). The same rule applies to every amount column below.
            .DefaultCellStyle.Format = IIf(ParametrosVen.PermitirDecimales, "N2", "N0")
            .Visible = True
            .DisplayIndex = 8
        End With

        With DgvListaCotiPVT.Columns("descuento")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .HeaderText = "Descuento"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = IIf(ParametrosVen.PermitirDecimales, "N2", "N0")
            .Visible = True
            .DisplayIndex = 9
        End With

        With DgvListaCotiPVT.Columns("mon_exento")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .HeaderText = "Exento"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = IIf(ParametrosVen.PermitirDecimales, "N2", "N0")
            .Visible = True
            .DisplayIndex = 10
        End With

        With DgvListaCotiPVT.Columns("Neto")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .HeaderText = "Neto"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = IIf(ParametrosVen.PermitirDecimales, "N2", "N0")
            .Visible = True
            .DisplayIndex = 11
        End With

        With DgvListaCotiPVT.Columns("mon_iva")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .HeaderText = "Iva"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = IIf(ParametrosVen.PermitirDecimales, "N2", "N0")
            .Visible = True
            .DisplayIndex = 12
        End With

        With DgvListaCotiPVT.Columns("totimpadi")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .HeaderText = "Adicional"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = IIf(ParametrosVen.PermitirDecimales, "N2", "N0")
            .Visible = True
            .DisplayIndex = 13
        End With

        With DgvListaCotiPVT.Columns("precio")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .HeaderText = "Total"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = IIf(ParametrosVen.PermitirDecimales, "N2", "N0")
            .Visible = True
            .DisplayIndex = 14
        End With
    End Sub

    Private Sub BtnFiltrarCotiPVT_Click(sender As Object, e As EventArgs) Handles BtnFiltrarCotiPVT.Click
        Filtrar_CotiPVT()
    End Sub

    ''' <summary>
    ''' The custom range wins when CheckFechaCotiPVT is ticked. Otherwise the first ticked option in
    ''' the Select Case order sets the dates.
    ''' </summary>
    Private Sub Filtrar_CotiPVT()
        Dim fecha_ini As Date
        Dim fecha_fin As Date
        If CheckFechaCotiPVT.Checked Then
            fecha_ini = dtpFecIniCotiPVT.Value
            fecha_fin = dtpFecFinCotiPVT.Value
        Else
            Select Case True
                Case CheckUltMesCotiPVT.Checked
                    fecha_ini = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
                    ' Day 0 of the next month resolves to the last day of the current one; in
                    ' month 12, DateSerial(year, 13, 0) rolls back to day 31 of month 12.
                    fecha_fin = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
                Case ChecMesAntCotiPVT.Checked
                    fecha_ini = Date.Now
                    ' Steps back one month first, so in month 1 the range covers all of month 12
                    ' of the previous year.
                    fecha_ini = DateAdd("m", -1, fecha_ini)
                    fecha_ini = DateSerial(Year(fecha_ini), Month(fecha_ini) + 0, 1)
                    fecha_fin = DateSerial(Year(fecha_ini), Month(fecha_ini) + 1, 0)
                Case CheckHoyCotiPVT.Checked
                    fecha_ini = Date.Now
                    fecha_fin = Date.Now
                Case CheckTodasCotiPVT.Checked
                    ' MinValue and MaxValue act as markers; the dictionary lines below replace
                    ' them with fixed boundary strings instead of formatting them.
                    fecha_ini = Date.MinValue
                    fecha_fin = Date.MaxValue
            End Select
        End If


        Dim filtros As New Dictionary(Of String, String)
        ' FecIni carries only the date, but FecFin keeps the time. With "today" chosen, the range
        ' therefore runs from midnight up to the current time.
        filtros("FecIni") = If(fecha_ini = Date.MinValue, "01/01/1900", Format(fecha_ini, "dd/MM/yyyy"))
        filtros("FecFin") = If(fecha_fin = Date.MaxValue, "31/12/9999 23:59:59", Format(fecha_fin, "dd/MM/yyyy HH:mm:ss"))
        ' The dictionary holds strings, so numeric values such as the 0 for a blank RUT, CodDoc 1
        ' or the business unit id are stored as their text.
        filtros("Rut") = IIf(TxtrutCotiPVT.Text.Trim <> "", TxtrutCotiPVT.Value, 0)
        filtros("CodDoc") = 1
        filtros("login") = If(CmbUsuariosCotiPVT.SelectedValue Is Nothing, "", CmbUsuariosCotiPVT.SelectedValue.ToString)
        filtros("analisis") = 0
        filtros("unineg") = IIf(CmbUniNegCotiPVT.SelectedValue IsNot Nothing, CInt(CmbUniNegCotiPVT.SelectedValue), 0)
        filtros("codloc") = IIf(CmbCodSucCotiPVT.SelectedValue IsNot Nothing, CInt(CmbCodSucCotiPVT.SelectedValue), 0)
        filtros("tipoVenta") = -1
        ' The state filter comes from the result tab's Tag and falls back to 0 when the tab has
        ' none.
        filtros("Estado") = IIf(SuperTabItemCotiPVT.Tag IsNot Nothing, SuperTabItemCotiPVT.Tag, 0)
        filtros("Fecha_Validez") = ""
        filtros("Vendedor") = If(CmbVendedorCotiPVT.SelectedValue Is Nothing, "0", CmbVendedorCotiPVT.SelectedValue.ToString)
        filtros("numPedido") = txtNumeroCotiPVT.Value.ToString
        filtros("numOrdenCompra") = ""

        DgvListaCotiPVT.BackgroundColor = Color.White
        ' The grid is cleared before the query runs, so a failed or empty query leaves no stale
        ' rows behind.
        DgvListaCotiPVT.DataSource = Nothing
        DgvListaCotiPVT.Tag = 0
        LblInfoCotiPVT.Text = "Cargando Datos Espere un Momento ... "
        ' Lets the label repaint before the blocking query. Other queued events can also run here
        ' while Tag is 0.
        Application.DoEvents()

        Dim lista = unEncabezadoCot.Lista_Cotizaciones_PVT(filtros, "")

        ' When the query returns Nothing or no tables, the grid stays unbound and the label below
        ' reports 0 results.
        If (lista IsNot Nothing) Then
            If lista.Tables.Count > 0 Then
                DgvListaCotiPVT.DataSource = lista.Tables(0)
                FormatGridCotiPVT()
                ' The result tab is shown and selected only after a table has been bound and
                ' formatted.
                SuperTabItemCotiPVT.Visible = True
                SuperTabControl1.SelectedTab = SuperTabItemCotiPVT

            End If
        End If

        LblInfoCotiPVT.Text = Format(DgvListaCotiPVT.RowCount, "N0") & " Resultados"
        DgvListaCotiPVT.Tag = 1
    End Sub

#End Region

#Region "Documentos"

    Private Sub RibbonControl1_SelectedRibbonTabChanged(sender As Object, e As EventArgs) Handles RibbonControl1.SelectedRibbonTabChanged
        Dim tabNombre = RibbonControl1.SelectedRibbonTabItem.Name
        Select Case tabNombre
            Case "Reportes4"
                ' BeginInvoke queues the resize until the current tab-change handling has
                ' finished, so the bar is measured once the panel is shown.
                BeginInvoke(New MethodInvoker(AddressOf AjustarAnchoRibbonBarInformes))
        End Select
    End Sub

    'Informes Estandarizados
    Private Sub AjustarAnchoRibbonBarInformes()
        ' Layout is suspended from the outer panel inward and resumed in the reverse order, so
        ' each part recalculates only once.
        RibbonPanelInformes.SuspendLayout()
        RibbonBarInformes.SuspendLayout()

        ' 1) Vuelve a calcular tamaño “natural”
        RibbonBarInformes.ResetCachedContentSize()

        ' 2) Ajuste automático: ¡el ancho PREFERIDO final!
        RibbonBarInformes.Width = RibbonBarInformes.GetAutoSizeWidth()

        ' dejar que internamente llene el panel, pero con el ancho real calculado
        RibbonBarInformes.RecalcLayout()

        RibbonBarInformes.ResumeLayout(True)
        RibbonPanelInformes.ResumeLayout(True)

        ' Forces a repaint so the new width appears immediately.
        RibbonBarInformes.Refresh()
    End Sub

    ''' <summary>
    ''' Shared by three fields, but it always reads TxtrutCteped. Leaving any of them refills
    ''' TxtdigctePed with dv of that value, and a blank RUT clears it.
    ''' </summary>
    Private Sub TxtrutCteped_Leave(sender As Object, e As EventArgs) Handles TxtrutCteped.Leave, txtPedidosNumeroPedido.Leave, txtPedidosOrdenCompra.Leave
        If TxtrutCteped.Text.Trim <> "" Then
            TxtdigctePed.Text = dv(TxtrutCteped.Value)
        Else : TxtdigctePed.Text = Nothing
        End If
    End Sub

    Private Sub TxtrutCteped_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtrutCteped.KeyPress
        ' Enter moves focus to the start-date picker; marking the key handled stops it from being
        ' processed further by the text box.
        If e.KeyChar = ChrW(Keys.Enter) Then
            dtpFecIniPed.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub txtRutcte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRutcteCot.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            dtpFecIniCot.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub filtrarCotizacion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCotNumPedido.KeyPress, txtCotNumCotizacion.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' PerformClick runs the same filter as pressing the button, including any checks the
            ' click handler makes.
            BtnFiltrarCot.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub txtRutctedoc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtrutCteDoc.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            dtpFecIniDoc.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub filtrarPedidos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPedidosNumeroPedido.KeyPress, txtPedidosOrdenCompra.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            BtnFiltrarPed.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub txtRutcteGuia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtrutcteGuia.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            dtpFecIniGuia.Focus()
            e.Handled = True
        End If
    End Sub

#End Region

#Region "Exportación de Datos"

    ''' <summary>
    ''' Passes the grid to the worker thread, because DoWork is started without an argument; it must
    ''' be set before RunWorkerAsync.
    ''' </summary>
    Private dgvexcel As DataGridView

    Private Sub BackgroundWorkerExcel_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerExcel.DoWork
        ' Runs on the worker thread that ExportarGrilla creates; progress and completion go
        ' through the handlers attached there.
        GridAExcel(dgvexcel)
    End Sub


    ''' <summary>
    ''' Returns True only when the user cancels the save dialog; it returns False when export is
    ''' denied, when a running export is cancelled, and when a new export starts.
    ''' </summary>
    Public Function ExportarGrilla(migrid As DataGridView, button As DevComponents.DotNetBar.ButtonX, Optional externo As Boolean = False, Optional _namefile As String = "") As Boolean
        Dim myName = "export"
        ' The first true case sets the file name, so a visible contracts grid beats an external
        ' name; if none match, the name stays "export".
        Select Case True
            Case DgvListaContratos.Visible
                myName = SuperTabItemContratos.Text
            Case externo
                myName = _namefile
            Case DgvListaCotizaciones.Visible
                myName = SuperTabItemCotizaciones.Text
            Case DgvListaDoc.Visible
                myName = SuperTabItemDocs.Text
            Case DgvDocDetallado.Visible
                myName = STIDoctoDetallado.Text
            Case DgvListaGuias.Visible
                myName = SuperTabItemGuias.Text
            Case DgvListaPedidos.Visible
                myName = SuperTabItemPedidos.Text
            Case DgvListaBoletas.Visible
                myName = SuperTabItemBoletas.Text
        End Select

        ' nodo138 set means export is denied, and no dialog or worker is started.
        If IngModulos.nodo138 Then
            Alerta_Msgbox("No tiene Permisos para Exportar Información", "Alerta")
            Return False
        Else

            ' A call made while a worker is still running cancels that worker instead of starting
            ' a new one, before any dialog is shown. bw must be non-null before the first call.
            If bw.IsBusy Then
                bw.CancelAsync()
                cancelarExport = True
                button.Text = "Exportar"
                Return False
            End If

            SaveFileDialog1Exportacion.FileName = myName & ".csv"
            If SaveFileDialog1Exportacion.ShowDialog() = DialogResult.OK Then
                ' The chosen path is stored under the grid's name, replacing any earlier path for
                ' the same grid.
                fileexport(migrid.Name) = SaveFileDialog1Exportacion.FileName

            Else
                Return True
            End If

            If bw.IsBusy Then
                Info_Msgbox("Exportación en Progreso", "Información")
                Return False
            Else
                ' Clears the flag set by an earlier cancellation so the new run is not treated as
                ' cancelled.
                cancelarExport = False

                ' A new worker is created for every export, and all three handlers are attached
                ' before RunWorkerAsync.
                bw = New System.ComponentModel.BackgroundWorker
                bw.WorkerReportsProgress = True
                bw.WorkerSupportsCancellation = True

                AddHandler bw.DoWork, AddressOf BackgroundWorkerExcel_DoWork
                AddHandler bw.ProgressChanged, AddressOf BackgroundWorkerExcel_ProgressChanged
                AddHandler bw.RunWorkerCompleted, AddressOf BackgroundWorkerExcel_RunWorkerCompleted

                dgvexcel = migrid
                ' The last visible grid in this order sets reporteexport; if none of these grids
                ' is visible, the value from the previous export stays.
                If DgvListaCotizaciones.Visible Then reporteexport = 1
                If DgvListaDoc.Visible Then reporteexport = 2
                If DgvListaGuias.Visible Then reporteexport = 3
                If DgvListaPedidos.Visible Then reporteexport = 4
                If DgvListaBoletas.Visible Then reporteexport = 5
                If DgvListaMovimientosdeCaja.Visible Then reporteexport = 6

                bw.RunWorkerAsync()
                ' ExcelList records each grid name only once, however many times that grid is
                ' exported.
                If Not ExcelList.Contains(migrid.Name) Then
                    ExcelList.Add(dgvexcel.Name)
                End If
                Return False
            End If
        End If
    End Function

#End Region

End Class
