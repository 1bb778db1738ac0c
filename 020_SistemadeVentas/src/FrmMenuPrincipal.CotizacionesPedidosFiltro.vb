' Loads quotation lists (CodDoc 1) and order lists (CodDoc 2) into two grids, either on a
' background worker or synchronously in Filtrar_Cot. The background path runs Filtrar_CotNuevo,
' then WorkerGrilla, WorkerDoWork and WorkerCompleted, and passes one filter dictionary along the
' way. Its state lives in four form-level collections indexed by worker id 1 or 2: filtros,
' Workers, cmdgrilla and dsgrillas. WorkerDoWork fills cmdgrilla and dsgrillas off the UI thread,
' and WorkerCompleted reads them back on completion. Each grid's Tag is set to 0 while a load is
' running and to 1 once the rows are bound and decorated.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.Editors
Imports DevComponents.Tree
Imports System.Linq
Imports System.Net.Http
Imports Newtonsoft.Json.Linq
Imports PrixusUtiles
Imports Newtonsoft.Json
Imports Microsoft.PointOfService
Imports Prixus.Aws

Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    ''' <summary>
    ''' Runs on the worker thread, so it touches no controls and leaves its output in dsgrillas for
    ''' WorkerCompleted. The worker id is put in e.Result first because RunWorkerCompleted only sees
    ''' the result, and it then picks the listing call and the storage slot.
    ''' </summary>
    Private Sub WorkerDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim filtro As Dictionary(Of String, String) = e.Argument
        e.Result = filtro.Item("idworker")

        Dim Ds As New DataSet
        ' The listing call receives strsql, and the command built below runs whatever text strsql
        ' holds afterwards. The DataSet that call returns is replaced by the one filled here.
        Dim strsql As String = "g"

        Select Case e.Result
            Case 1
                Ds = unEncabezadoCot.Lista_Cotizaciones(filtro, strsql)
            Case 2
                Ds = unEncabezadoCot.Lista_Pedidos(filtro, strsql)
        End Select

        Dim Cnxbui = New SqlConnectionStringBuilder(StrCon)
        Dim cnx As New SqlConnection(Cnxbui.ConnectionString)

        ' Stored per worker id so that a later filter request can call Cancel on a query that is
        ' still running.
        cmdgrilla(e.Result) = New SqlClient.SqlCommand(strsql, cnx)

        Try

            cnx.Open()
            Ds = New DataSet

            Dim adapter = New SqlClient.SqlDataAdapter(cmdgrilla(e.Result))
            adapter.Fill(Ds)
            cnx.Close()
        Catch ex As Exception
            Ds = Nothing
        End Try

        dsgrillas(e.Result) = Ds

    End Sub

    Private Sub WorkerProgressChanged(sender As Object, e As ProgressChangedEventArgs)

    End Sub

    ''' <summary>
    ''' Runs when the worker finishes and reads back the filter and DataSet saved under the same id.
    ''' It rebinds the grid, shows and selects its tab, formats the grid by the filter's Estado and
    ''' recalculates totals.
    ''' </summary>
    Private Sub WorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)

        Dim idworker As Integer = e.Result
        Select Case e.Result
            Case 1
                Dim filtro = filtros(idworker)
                Dim ds = dsgrillas(idworker)
                If ds.Tables.Count > 0 Then
                    DgvListaCotizaciones.DataSource = ds.Tables(0)
                    SuperTabItemCotizaciones.Visible = True
                    SuperTabControl1.SelectedTab = SuperTabItemCotizaciones
                    FormatGridCotizaciones(filtro.Item("Estado"))
                    CalculaTotales(1)

                End If
                ' Runs whether or not a table was bound, so the label always reflects the grid's
                ' current row count.
                LblInfoCot.Text = Format(DgvListaCotizaciones.RowCount, "N0") + " Resultados"

                CheckUltMesCot.Tag = 0
                If DgvListaCotizaciones.Rows.Count > 0 Then

                    ' Copies a non-empty descmot value into the tooltips of the numdoc and
                    ' Estadocot cells, so hovering a row shows it. DBNull is checked first because
                    ' comparing it with "" would fail.
                    For Each fila As DataGridViewRow In DgvListaCotizaciones.Rows

                        If Not IsDBNull(fila.Cells("descmot").Value) Then
                            If fila.Cells("descmot").Value <> "" Then
                                fila.Cells("numdoc").ToolTipText = fila.Cells("descmot").Value
                                fila.Cells("Estadocot").ToolTipText = fila.Cells("descmot").Value
                            End If
                        End If

                    Next
                End If

                DgvListaCotizaciones.Tag = 1

            Case 2
                Dim filtro = filtros(idworker)
                Dim ds = dsgrillas(idworker)

                If Not IsNothing(ds) Then
                    If ds.Tables.Count > 0 Then
                        DgvListaPedidos.DataSource = ds.Tables(0)
                        SuperTabItemPedidos.Visible = True
                        SuperTabControl1.SelectedTab = SuperTabItemPedidos
                        FormatGridPedidos(filtro.Item("Estado"))
                        CalculaTotales(2)
                    End If
                End If

                LblInfoPedidos.Text = Format(DgvListaPedidos.RowCount, "N0") + " Resultados"

                CheckUltMesPed.Tag = 0

                DgvListaPedidos.Tag = 1
                ' Resets the pedidos filter button to its idle state (Tag 0, caption "Filtrar").
                BtnFiltrarPed.Tag = 0
                BtnFiltrarPed.Text = "Filtrar"

        End Select

    End Sub

    ''' <summary>
    ''' Always creates a fresh BackgroundWorker for the slot and wires it to the shared handlers.
    ''' The filter is saved in filtros before starting because WorkerCompleted reads Estado from
    ''' there, not from the event args.
    ''' </summary>
    Private Sub WorkerGrilla(indice As Integer, filtro As Dictionary(Of String, String))

        filtros(indice) = filtro
        Workers(indice) = New BackgroundWorker

        Workers(indice).WorkerReportsProgress = True
        Workers(indice).WorkerSupportsCancellation = True

        AddHandler Workers(indice).DoWork, AddressOf WorkerDoWork
        AddHandler Workers(indice).ProgressChanged, AddressOf WorkerProgressChanged
        AddHandler Workers(indice).RunWorkerCompleted, AddressOf WorkerCompleted

        Workers(indice).RunWorkerAsync(filtro)

    End Sub


    ''' <summary>
    ''' Background entry point. The incoming dictionary must already hold CodDoc, because reading a
    ''' missing key throws. CodDoc 1 maps to worker 1 and any other value maps to worker 2.
    ''' </summary>
    Private Sub Filtrar_CotNuevo(filtro As Dictionary(Of String, String))

        filtro.Item("idworker") = IIf(filtro.Item("CodDoc") = 1, 1, 2)
        Dim idworker As String = filtro.Item("idworker")

        ' If a load is already running for this slot, the worker is told to cancel and disposed,
        ' and its stored SQL command is cancelled so the database query stops.
        If Not IsNothing(Workers(idworker)) Then
            If Workers(idworker).IsBusy Then
                Workers(idworker).CancelAsync()
                Workers(idworker).Dispose()
            End If
            If Not IsNothing(cmdgrilla(idworker)) Then
                cmdgrilla(idworker).Cancel()
            End If

        End If

        filtro.Item("Fecha_Validez") = ""

        If filtro.Item("CodDoc") = 1 Then
            filtro.Item("login") = CmbUsuariosCotizaciones.SelectedValue.ToString
            filtro.Item("analisis") = 0
            filtro.Item("unineg") = CInt(CmbUniNegCotizaciones.SelectedValue)
            filtro.Item("codloc") = CInt(CmbCodsucCotizaciones.SelectedValue)
            filtro.Item("Estado") = SuperTabItemCotizaciones.Tag
            ' Estado 3 sends the current moment as Fecha_Validez. Every other state sends an empty
            ' string.
            If filtro.Item("Estado") = 3 Then
                filtro.Item("Fecha_Validez") = Date.Now
            Else
                filtro.Item("Fecha_Validez") = ""
            End If

            DgvListaCotizaciones.Tag = 0

            DgvListaCotizaciones.BackgroundColor = Color.White
            LblInfoCot.Text = "Cargando Datos Espere un Momento ... "

            ' Lets the label text paint before the worker starts.
            Application.DoEvents()

            WorkerGrilla(1, filtro)


        Else
            filtro.Item("login") = CmbUsuariosPedidos.SelectedValue.ToString
            filtro.Item("analisis") = CInt(CmbAnalisisPedido.SelectedValue)
            filtro.Item("unineg") = CInt(CmbUniNegPedidos.SelectedValue)
            filtro.Item("codloc") = CInt(CmbCodSucPedido.SelectedValue)
            filtro.Item("Estado") = SuperTabItemPedidos.Tag

            DgvListaPedidos.BackgroundColor = Color.White
            DgvListaPedidos.Tag = 0
            LblInfoPedidos.Text = "Cargando Datos Espere un Momento ... "

            Application.DoEvents()
            WorkerGrilla(2, filtro)

        End If

    End Sub
    ''' <summary>
    ''' Acts on worker slot 2 (pedidos) whatever idworker is passed.
    ''' </summary>
    Private Sub CancelarworkerGrilla(idworker As Integer)
        If Not IsNothing(Workers(2)) Then
            If Workers(2).IsBusy Then
                Workers(2).CancelAsync()
                Workers(2).Dispose()
            End If
            If Not IsNothing(cmdgrilla(2)) Then
                cmdgrilla(2).Cancel()
            End If
        End If
    End Sub

    Private Sub BtnFiltrarPed_Click_1(sender As Object, e As EventArgs) Handles BtnFiltrarPed.Click
        Filtrar_Cot(2)
    End Sub

    ''' <summary>
    ''' Binds the destination combo to a key/value list, showing the text and exposing -1 to 2 as
    ''' SelectedValue. Filtrar_Cot reads that value into the "tipoVenta" filter entry.
    ''' </summary>
    Private Sub llenaComboDestinosNP()

        Dim lista As New Dictionary(Of String, Integer)

        lista.Add("(TODOS)", -1)
        lista.Add("EN ESPERA", 0)
        lista.Add("PRODUCCIÓN", 1)
        lista.Add("EXISTENCIA", 2)
        If lista.Count > 0 Then
            CmbDestinoNP.DisplayMember = "Key"
            CmbDestinoNP.ValueMember = "Value"
            CmbDestinoNP.DataSource = New BindingSource(lista, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Synchronous counterpart of Filtrar_CotNuevo. It builds the whole filter from the form's
    ''' controls, queries on the UI thread, then rebuilds the grid's columns and adds the
    ''' print-button column.
    ''' </summary>
    Private Sub Filtrar_Cot(coddoc As Integer)

        Dim filtro As New Dictionary(Of String, String)

        filtro.Item("Fecha_Validez") = ""

        If coddoc = 1 Then

            If SuperTabItemCotizaciones.Visible = False Then
                cargacomboCotPedidos(2)
            End If

            ' If the date checkbox is off and none of the period checkboxes is checked, both dates
            ' keep their default Date value.
            Dim fecini, fecfin As Date

            If CheckFecha.Checked Then
                fecini = dtpFecIniCot.Value
                fecfin = dtpFecFinCot.Value
            Else
                Dim opc As Boolean = True
                ' Select Case True form: the first checkbox in order (current month, previous
                ' month, today, all) that is checked decides the range.
                Select Case opc
                    Case CheckUltMesCot.Checked
                        fecini = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
                        ' Day 0 of the next month rolls back to the last day of this one. In month
                        ' 12, DateSerial(y, 13, 0) gives day 31 of month 12 of year y.
                        fecfin = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)

                    Case CheckMesAntCot.Checked
                        fecini = Date.Now
                        ' Steps back one month before taking the first day. In month 1 this lands
                        ' in month 12 of the previous year, and fecfin then becomes day 31 of that
                        ' month.
                        fecini = DateAdd("m", -1, fecini)
                        fecini = DateSerial(Year(fecini), Month(fecini) + 0, 1)
                        fecfin = DateSerial(Year(fecini), Month(fecini) + 1, 0)

                    Case CheckHoyCot.Checked
                        fecini = Date.Now
                        fecfin = Date.Now

                    Case CheckTodasCot.Checked
                        ' Min and max Date act as an unbounded range.
                        fecini = Date.MinValue
                        fecfin = Date.MaxValue

                End Select
            End If

            ' The dictionary holds strings, so dates and numbers are stored in their string form,
            ' using the current culture.
            filtro.Item("FecIni") = fecini
            filtro.Item("FecFin") = fecfin

            ' IIf evaluates both branches. A blank RUT box sends 0.
            filtro.Item("Rut") = IIf(txtRutcteCot.Text.Trim <> "", txtRutcteCot.Value, 0)
            filtro.Item("CodDoc") = 1
            filtro.Item("login") = CmbUsuariosCotizaciones.SelectedValue.ToString
            filtro.Item("analisis") = 0
            filtro.Item("unineg") = CInt(CmbUniNegCotizaciones.SelectedValue)
            filtro.Item("codloc") = CInt(CmbCodsucCotizaciones.SelectedValue)
            filtro.Item("tipoVenta") = CmbDestinoNP.SelectedValue
            filtro.Item("Estado") = SuperTabItemCotizaciones.Tag
            If filtro.Item("Estado") = 3 Then
                filtro.Item("Fecha_Validez") = Date.Now
            Else
                filtro.Item("Fecha_Validez") = ""
            End If

            filtro.Item("Vendedor") = cmbVendedorCot.SelectedValue
            filtro.Item("numPedido") = txtCotNumPedido.Value.ToString
            filtro.Item("numCotizacion") = txtCotNumCotizacion.Value.ToString
            filtro.Item("EstadoFiltro") = CmbEstadoCotEmitidas.SelectedIndex

            DgvListaCotizaciones.Tag = 0

            DgvListaCotizaciones.BackgroundColor = Color.White
            ' Unbinding and clearing the columns first stops the button and checkbox columns added
            ' on earlier runs from piling up when the grid is rebound.
            DgvListaCotizaciones.DataSource = Nothing
            DgvListaCotizaciones.Columns.Clear()
            LblInfoCot.Text = "Cargando Datos Espere un Momento ... "

            Application.DoEvents()

            Dim ds As DataSet = unEncabezadoCot.Lista_Cotizaciones(filtro, "")

            ' Button column that shows an invoice image. Its enabled state is set per row by
            ' BtnCotizaciones_BeforeCellPaint from the row's url value.
            Dim boton As New DataGridViewButtonXColumn
            boton.UseColumnTextForButtonValue = False
            boton.ImageFixedSize = New Size(19, 19)
            boton.Image = My.Resources.Resources.Invoice24
            boton.DisplayIndex = 0
            boton.ColorTable = eButtonColor.Office2007WithBackground
            boton.Width = 30
            boton.Name = "BotonWeb"
            boton.HeaderText = "Cot. Imp."
            AddHandler boton.BeforeCellPaint, AddressOf BtnCotizaciones_BeforeCellPaint

            If ds.Tables.Count > 0 Then
                DgvListaCotizaciones.DataSource = ds.Tables(0)
                SuperTabItemCotizaciones.Visible = True
                SuperTabControl1.SelectedTab = SuperTabItemCotizaciones
                FormatGridCotizaciones(filtro.Item("Estado"))
                CalculaTotales(1)

                ' Added only after FormatGridCotizaciones has run, and only when a table came
                ' back. DisplayIndex 0 was set beforehand to place it first.
                DgvListaCotizaciones.Columns.Add(boton)

            End If
            LblInfoCot.Text = Format(DgvListaCotizaciones.RowCount, "N0") + " Resultados"

            CheckUltMesCot.Tag = 0
            If DgvListaCotizaciones.Rows.Count > 0 Then

                For Each fila As DataGridViewRow In DgvListaCotizaciones.Rows

                    If Not IsDBNull(fila.Cells("descmot").Value) Then
                        If fila.Cells("descmot").Value <> "" Then
                            fila.Cells("numdoc").ToolTipText = fila.Cells("descmot").Value
                            fila.Cells("Estadocot").ToolTipText = fila.Cells("descmot").Value
                        End If
                    End If

                Next
            End If

            DgvListaCotizaciones.Tag = 1

        Else

            ' When the pedidos tab has not been shown yet, its combos are loaded before their
            ' SelectedValue is read below.
            If SuperTabItemPedidos.Visible = False Then
                cargacomboCotPedidos(1)
            End If

            Dim fecini, fecfin As Date

            If CheckFechaPed.Checked Then
                fecini = dtpFecIniPed.Value
                fecfin = dtpFecFinPed.Value
            Else
                Dim opc As Boolean = True
                Select Case opc
                    Case CheckUltMesPed.Checked
                        fecini = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
                        fecfin = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)

                    Case ChecMesAntPed.Checked
                        fecini = Date.Now
                        fecini = DateAdd("m", -1, fecini)
                        fecini = DateSerial(Year(fecini), Month(fecini) + 0, 1)
                        fecfin = DateSerial(Year(fecini), Month(fecini) + 1, 0)

                    Case CheckHoyPed.Checked
                        fecini = Date.Now
                        fecfin = Date.Now

                    Case CheckTodasPed.Checked
                        fecini = Date.MinValue
                        fecfin = Date.MaxValue

                End Select
            End If

            filtro.Item("FecIni") = fecini
            filtro.Item("FecFin") = fecfin

            filtro.Item("Rut") = IIf(TxtrutCteped.Text.Trim <> "", TxtrutCteped.Value, 0)
            filtro.Item("CodDoc") = 2
            filtro.Item("login") = CmbUsuariosPedidos.SelectedValue.ToString
            filtro.Item("analisis") = CInt(CmbAnalisisPedido.SelectedValue)
            filtro.Item("unineg") = CInt(CmbUniNegPedidos.SelectedValue)
            filtro.Item("codloc") = CInt(CmbCodSucPedido.SelectedValue)
            filtro.Item("tipoVenta") = CmbDestinoNP.SelectedValue
            filtro.Item("Estado") = SuperTabItemPedidos.Tag
            filtro.Item("Vendedor") = CmbVendedorPedidos.SelectedValue.ToString
            filtro.Item("numOrdenCompra") = txtPedidosOrdenCompra.Text.ToString
            filtro.Item("numPedido") = txtPedidosNumeroPedido.Value.ToString

            DgvListaPedidos.BackgroundColor = Color.White
            DgvListaPedidos.DataSource = Nothing
            DgvListaPedidos.Columns.Clear()
            DgvListaPedidos.Tag = 0
            LblInfoPedidos.Text = "Cargando Datos Espere un Momento ... "

            Application.DoEvents()

            Dim ds As DataSet = unEncabezadoCot.Lista_Pedidos(filtro, "")

            Dim boton As New DataGridViewButtonXColumn
            boton.UseColumnTextForButtonValue = False
            boton.ImageFixedSize = New Size(19, 19)
            boton.Image = My.Resources.Resources.Invoice24
            boton.DisplayIndex = 0
            boton.ColorTable = eButtonColor.Office2007WithBackground
            boton.Width = 30
            boton.Name = "BotonWeb"
            boton.HeaderText = "Ped. Imp."
            ' Frozen keeps the print button in view when the order grid scrolls sideways.
            boton.Frozen = True
            AddHandler boton.BeforeCellPaint, AddressOf BtnPedidos_BeforeCellPaint

            If ds.Tables.Count > 0 Then
                DgvListaPedidos.DataSource = ds.Tables(0)
                SuperTabItemPedidos.Visible = True
                SuperTabControl1.SelectedTab = SuperTabItemPedidos
                FormatGridPedidos(filtro.Item("Estado"))
                DgvListaPedidos.Columns.Add(boton)

                ' When gridPedidosPendientes is set, a frozen "Marca" checkbox column goes in at
                ' position 0. Its checked and unchecked values are the strings "1" and "0".
                If gridPedidosPendientes Then

                    Dim column3 = New DataGridViewCheckBoxColumn
                    column3.Name = "CheckBox"
                    column3.HeaderText = "Marca"
                    column3.FalseValue = "0"
                    column3.TrueValue = "1"
                    column3.Width = 40
                    column3.Frozen = True
                    DgvListaPedidos.Columns.Insert(0, column3)
                End If

                CalculaTotales(2)

            End If

            LblInfoPedidos.Text = Format(DgvListaPedidos.RowCount, "N0") + " Resultados"

            CheckUltMesPed.Tag = 0
            ' Enables closing pending vouchers only when grillavales is set and the pedidos tab is
            ' in state "3".
            btnCerrarValesPendientes.Enabled = grillavales AndAlso SuperTabItemPedidos.Tag.ToString = "3"
            DgvListaPedidos.Tag = 1

        End If


    End Sub

    ''' <summary>
    ''' Raised for each cell of the button column before it is drawn. Sender is the column, so
    ''' Enabled is set just before each row's button paints. The button is enabled only when the
    ''' grid has a url column and that row's url is non-empty. A DBNull url turns into "" and
    ''' disables it.
    ''' </summary>
    Private Sub BtnCotizaciones_BeforeCellPaint(sender As Object, e As BeforeCellPaintEventArgs)

        Dim celda As DataGridViewButtonXColumn = TryCast(sender, DataGridViewButtonXColumn)
        If DgvListaCotizaciones.Columns.Contains("url") Then
            If TryCast(celda.DataGridView.Rows(e.RowIndex).Cells("url").Value.ToString, String) <> "" Then
                celda.Enabled = True
            Else

                celda.Enabled = False
            End If
        Else
            celda.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same per-row rule as the quotation button, checked against the order grid's url column.
    ''' </summary>
    Private Sub BtnPedidos_BeforeCellPaint(sender As Object, e As BeforeCellPaintEventArgs)
        Dim celda As DataGridViewButtonXColumn = TryCast(sender, DataGridViewButtonXColumn)
        If DgvListaPedidos.Columns.Contains("url") Then
            If TryCast(celda.DataGridView.Rows(e.RowIndex).Cells("url").Value.ToString, String) <> "" Then
                celda.Enabled = True
            Else

                celda.Enabled = False
            End If
        Else
            celda.Enabled = False
        End If
    End Sub

End Class
