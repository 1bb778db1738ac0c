Imports SIMPLE_API.Modelo.Intermedio
Imports System.Data.SqlClient
Imports System.IO
Imports ClosedXML.Excel
Imports System.ComponentModel
Imports PrixusAyudantes
Imports System.Threading
Imports DevComponents.DotNetBar
Imports SIMPLE_API.Modelo.Icontec.LibroMayor
Imports SIMPLE_API.Modelo.Icontec
Imports SIMPLE_API
Imports System.Net

Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    ''' <summary>
    ''' A zero result from the first call to FrmCentralizacionPrixus.Centralizar (flag True, empty
    ''' string) shows the alert and ends the handler. Any other result leads to a second call with
    ''' False and "VENPAGOS". The menu form is then sent behind other windows only on that second
    ''' path.
    ''' </summary>
    Private Sub ButtonItem67_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnContabilizarCaja.Click
        If FrmCentralizacionPrixus.Centralizar(True, "") = 0 Then
            Alerta_Msgbox("Debe Abrir Modulo de Contabilidad", "Alerta")
            Exit Sub
        Else
            FrmCentralizacionPrixus.Centralizar(False, "VENPAGOS")
        End If
        SendToBack()
    End Sub

    ''' <summary>
    ''' Returns True only when it finds a process named "Contabilidad" that meets three conditions.
    ''' Its main window title has a "[". The text between the first "[" and the next "-", trimmed,
    ''' equals rutempresa. Its Id differs from Miproceso.Id. For example, the title "X [ABC - Name]"
    ''' splits into "X " and "ABC - Name]", then into "ABC ", which trims to "ABC". When no process
    ''' matches, the function returns RetorNo, which is never assigned.
    ''' </summary>
    Private Function SistemaAbierto()
        Dim Procesos() As Process = Process.GetProcessesByName("Contabilidad")
        Dim Win() As String
        Dim _WinSubTitulo() As String
        Dim RetorNo
        If Procesos.Count < 1 Then
        Else
            For Each Proceso As Process In Procesos
                ' GetProcessesByName returns an array, so an empty result skips the loop through
                ' the Count check above.
                If Proceso Is Nothing = False Then
                    Win = Proceso.MainWindowTitle.Split("[")
                    ' Titles without a "[" produce a one-element array and are skipped.
                    If Win.Length > 1 Then
                        _WinSubTitulo = Win(1).Split("-")
                        If rutempresa = _WinSubTitulo(0).ToString.Trim Then
                            If Proceso.Id <> Miproceso.Id Then

                                Return True
                            End If
                        End If
                    End If
                End If
            Next
        End If
        Return RetorNo
    End Function

    ''' <summary>
    ''' FrmFormaPago is used through its default instance. Normal restores it if it was minimized,
    ''' and Activate brings it to the front.
    ''' </summary>
    Private Sub ButtonItem66_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnFormasdePagoPVT.Click
        FrmFormaPago.Show()
        FrmFormaPago.WindowState = FormWindowState.Normal
        FrmFormaPago.Activate()

    End Sub

    Private Sub ButtonItem71_Click(sender As System.Object, e As System.EventArgs) Handles BtnConceptosCaja.Click
        ayuConceptosCaja.Show()
        ayuConceptosCaja.Activate()
    End Sub

    Private Sub ButtonItem39_Click(sender As System.Object, e As System.EventArgs) Handles ButtonItemPrmociones.Click
        ayuPromociones.Show()
        ayuPromociones.Activate()
    End Sub

    ''' <summary>
    ''' LlamaIngreso is given the value 2 for a vale entry.
    ''' </summary>
    Private Sub BtnItemPosIngVale_Click(sender As System.Object, e As System.EventArgs) Handles BtnItemPosIngVale.Click
        LlamaIngreso(2)

    End Sub

    Private Sub ButtonItem68_Click(sender As System.Object, e As System.EventArgs) Handles BtnItemPosValesEmitidos.Click
        ' BtnPedidosEmitidos.Tag is set to 1 only for the call to BtnPedidosEmitidos_ClickEvento,
        ' and grillavales is set to True. The Tag is reset to 0 afterwards, so a normal click on
        ' that button runs with Tag 0.
        BtnPedidosEmitidos.Tag = 1
        grillavales = True
        BtnPedidosEmitidos_ClickEvento()
        BtnPedidosEmitidos.Tag = 0
    End Sub

    Private Sub ButtonItem70_Click(sender As System.Object, e As System.EventArgs) Handles BtnItemPosValesEntregados.Click
        ' Same pattern as the emitted-vales button. The Tag is 1 only during the call, and
        ' grillavales is set to True.
        BtnPedidosEntregados.Tag = 1
        grillavales = True
        BtnPedidosEntregados_ClickEvento()
        BtnPedidosEntregados.Tag = 0
    End Sub

    Private Sub ButtonItem69_Click_1(sender As System.Object, e As System.EventArgs) Handles BtnItemPosValesPendientes.Click
        ' Same pattern again, for pending vales. The Tag is raised only during the call.
        BtnPedidosPendientes.Tag = 1
        grillavales = True
        BtnPedidosPendientes_ClickEvento()
        BtnPedidosPendientes.Tag = 0
        ' grillavales and the tab Tag are read after the call returns. The close button is enabled
        ' only if grillavales is still True and SuperTabItemPedidos.Tag reads "3". ToString is
        ' called on the Tag, so the Tag must hold a value here.
        btnCerrarValesPendientes.Enabled = grillavales AndAlso SuperTabItemPedidos.Tag.ToString = "3"


    End Sub


    Private Sub DgvListaContratos_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvListaContratos.CellDoubleClick
        ' A header click reports RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' When numdoc is numeric, the handler looks for an already open FrmIngresoContrato whose
        ' txtNuminv text equals that number. The comparison relies on implicit conversion between
        ' the text and the Long. A match is activated and the handler exits. Otherwise a new form
        ' gets the number in txtNuminv.Tag before AbrirDocumento runs.
        If IsNumeric(DgvListaContratos.CurrentRow.Cells("numdoc").Value) = True Then
            Dim numeroCont As Long = DgvListaContratos.CurrentRow.Cells("numdoc").Value
            For Each f As Form In My.Application.OpenForms
                If f.Name = FrmIngresoContrato.Name Then
                    If DirectCast(f, FrmIngresoContrato).txtNuminv.Text = numeroCont Then
                        f.Activate()
                        Exit Sub
                    End If
                End If
            Next
            Dim Fr As New FrmIngresoContrato
            Fr.txtNuminv.Tag = DgvListaContratos.CurrentRow.Cells("numdoc").Value
            Fr.AbrirDocumento()
            Fr.Activate()
            Fr.Show()
        End If

        ' This block is reached only when numdoc is not numeric or no open form matched. It opens
        ' the invoice only if the double-clicked cell belongs to the numinv column. Rows with
        ' origen 2 open through abrirBoleta; every other origen opens through abrirDocumento. Both
        ' calls pass the value 10.
        If IsNumeric(DgvListaContratos.CurrentRow.Cells("numinv").Value) = True Then
            If DgvListaContratos.CurrentRow.Cells(e.ColumnIndex).OwningColumn.Name = "numinv" Then
                folio = DgvListaContratos.Rows(e.RowIndex).Cells("numinv").Value

                Dim Docorigen = DgvListaContratos.Rows(e.RowIndex).Cells("coddoc").Value
                If DgvListaContratos.Rows(e.RowIndex).Cells("origen").Value = 2 Then   ' Documento Origen Mostrador
                    abrirBoleta(Docorigen, 10, folio, "", False, 2)
                Else
                    abrirDocumento(Docorigen, 10, folio)
                End If

            End If

        End If
    End Sub

    Private Sub TxtrutContrato_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtrutContrato.KeyDown
        ' F4 fires the custom button of TxtDigrutContrato, which is handled by CLickRutContrato.
        If e.KeyCode = Keys.F4 Then
            TxtDigrutContrato.PerformButtonCustomClick()
        End If
    End Sub

    Private Sub CLickRutContrato(sender As System.Object, e As System.EventArgs) Handles TxtDigrutContrato.ButtonCustomClick
        ' codigocte is cleared first. If the dialog yields 0, the handler exits and the field is
        ' left untouched.
        codigocte = 0
        TxtrutContrato.Focus()
        ' The value returned by the AyuClientes dialog is stored directly as the client code.
        codigocte = (New PrixusAyudantes.AyuClientes(StrCon, "", CType(0, PrixusAyudantes.AyuClientes.enumTipoBusqueda), "0", Nothing).ShowDialog())
        If codigocte = 0 Then Exit Sub
        TxtrutContrato.Tag = 1
        ' Assigning the text raises ValueChanged, which fills in the check digit field.
        TxtrutContrato.Text = codigocte
    End Sub

    Private Sub TxtrutContrato_ValueChanged(sender As System.Object, e As System.EventArgs) Handles TxtrutContrato.ValueChanged
        ' A positive value shows the digit computed by dv, and zero clears the digit field. A
        ' negative value leaves the digit field as it was.
        If TxtrutContrato.Value > 0 Then TxtDigrutContrato.Text = dv(TxtrutContrato.Value)
        If TxtrutContrato.Value = 0 Then TxtDigrutContrato.Text = ""
    End Sub

    Private Sub BackgroundWorker2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork

        ' The worker only waits five seconds, so the completion handler runs about five seconds
        ' after RunWorkerAsync.
        System.Threading.Thread.Sleep(5000)

    End Sub

    Private Sub BackgroundWorker2_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker2.RunWorkerCompleted
        Try
            Try
                Dim oMdlIniPrixus As New CIniClass
                Dim EncDec As New EncDec.Clase_EncDec
                ' config.ini is found in a named folder beside the executable's folder. For an
                ' executable in C:\A\B, the first GetDirectoryName gives C:\A\B and the second
                ' gives C:\A. The named folder is then combined under C:\A, followed by
                ' config.ini.
                Dim Arch As String = Path.GetDirectoryName(Application.ExecutablePath)
                Arch = Path.GetDirectoryName(Arch)
                Arch = Path.Combine(Arch, "Prixus One - Menu Principal")
                Arch = Path.Combine(Arch, "config.ini")
                oMdlIniPrixus.Archivo_Config_Peldarex = Arch
                ' The default system proxy is loaded into myProxy only when proxy is True and the
                ' PROXY/DEFAULT entry reads 1. A missing entry defaults to "0". Any exception
                ' while reading the file is swallowed, and myProxy is left unchanged.
                If proxy = True Then
                    If CDbl(oMdlIniPrixus.LeeIniPeldarex("PROXY", "DEFAULT", "0")) = 1 Then
                        myProxy = WebProxy.GetDefaultProxy
                    End If
                End If
            Catch ex As Exception

            End Try
        Finally

        End Try
        ' This check runs after the proxy block whether that block succeeded or not. If today is
        ' not later than the fixed date in the code, modoexit is set to 1 and the application
        ' exits.
        If Not DateSerial(2017, 1, 8) < Now.Date Then
            modoexit = 1
            Application.Exit()
            Me.Close()
        End If
    End Sub

    Private Sub DgvListaBoletas_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DgvListaBoletas.DataError
        ' The handler acts only for real cells. It puts the exception message in the cell's
        ' ErrorText and sets ThrowException to False, so no exception dialog appears. Errors on
        ' header positions keep the default behavior.
        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            Dim _Exception As Exception = e.Exception
            Dim dgv As DataGridView = CType(sender, DataGridView)
            dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = _Exception.Message
            e.ThrowException = False
        End If
    End Sub

    Private Sub RibbonTabItemPuntodeVentas_Click(sender As System.Object, e As System.EventArgs) Handles RibbonTabItemPuntodeVentas.Click

    End Sub

    Private Sub ButtonItem66_Click(sender As System.Object, e As System.EventArgs) Handles BtnPosIntegrado.Click
        FrmMENUTBK.StartPosition = FormStartPosition.CenterScreen
        ' Making this form the owner keeps FrmMENUTBK above it. Activate is called only once the
        ' window handle exists.
        FrmMENUTBK.Owner = Me
        FrmMENUTBK.Show()
        If FrmMENUTBK.IsHandleCreated = True Then FrmMENUTBK.Activate()


    End Sub

    Private Sub ButtonItem68_Click_1(sender As System.Object, e As System.EventArgs) Handles ButtonItem68.Click
        ' Informe receives the values 28 and 0.
        Informe(28, 0)
    End Sub

    Private Sub CmbUniNegPedidos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbUniNegPedidos.KeyDown
        If e.KeyCode = Keys.F4 Then
            ' codigocen is cleared before the cost-center helper opens, so a cancelled helper
            ' leaves it Nothing and the selection is kept. The helper is placed at
            ' cmbNegocioDocumentos's location. e.Handled stops the combo from handling F4 itself,
            ' and DoEvents runs before the chosen code is read.
            codigocen = Nothing
            Dim Ayu As New ayuCentroCosto
            Ayu.StartPosition = FormStartPosition.Manual
            Ayu.Location = cmbNegocioDocumentos.Location
            Ayu.ShowDialog()
            e.Handled = True
            Application.DoEvents()
            If codigocen <> Nothing Then
                CmbUniNegPedidos.SelectedValue = codigocen
            End If
        End If
    End Sub

    Private Sub cmbNegocioDocumentos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNegocioDocumentos.KeyDown
        If e.KeyCode = Keys.F4 Then
            ' Same sequence as the pedidos combo. codigocen is cleared, the modal helper is shown,
            ' and a non-Nothing result becomes the selected value.
            codigocen = Nothing
            Dim Ayu As New ayuCentroCosto
            Ayu.StartPosition = FormStartPosition.Manual
            Ayu.Location = cmbNegocioDocumentos.Location
            Ayu.ShowDialog()
            e.Handled = True
            Application.DoEvents()
            If codigocen <> Nothing Then
                cmbNegocioDocumentos.SelectedValue = codigocen
            End If
        End If
    End Sub
    Private Sub ButtonItem67_Click(sender As System.Object, e As System.EventArgs) Handles BtnItemPosCierres.Click

        GeneraGridCaja()


    End Sub

    Private Sub GeneraGridCaja()
        ' If the closing-list tab is already visible, it is only selected. Filters and data stay
        ' as they were, with no reload. Otherwise the filters are reset to all states and today,
        ' the premises, boxes and cashiers are loaded, and the query runs.
        If SuperTabItemListadoCierre.Visible = True Then
            SuperTabControl1.SelectedTab = SuperTabItemListadoCierre
            Exit Sub
        End If
        CmbMovimientoEstado.SelectedIndex = 0
        CheckHoyMovimientos.Checked = True
        CargaLocales(3)
        cargaCajas()
        cargaCajeros()
        FiltrarFrmMovimientosCaja()
    End Sub
    Private Sub FiltrarFrmMovimientosCaja()

        Dim FechaInicio, FechaFinal As Date
        ' An explicit date range takes priority over the quick options. Select Case True picks the
        ' first checked option in the order shown. If none is checked, both dates keep the default
        ' Date value.
        If CheckPorFechaMovimientosCaja.Checked = True Then
            FechaInicio = DtpMovimientosCierreInicio.Value
            FechaFinal = DtpMovimientosCierreFinal.Value
        Else

            Select Case True
                Case CheckMesActualMovimientos.Checked
                    ' Day 0 of the following month gives the last day of the current month. For
                    ' example, in March, DateSerial(y, 4, 0) gives March 31.
                    FechaInicio = DateSerial(Year(Now), Month(Now) + 0, 1)
                    FechaFinal = DateSerial(Year(Now), Month(Now) + 1, 0)
                Case CheckMesAnteriorMovimientos.Checked
                    FechaInicio = Now
                    ' Going back one month before taking day 1 handles the year change. From
                    ' January this gives December 1 of the previous year, and the end date is
                    ' December 31.
                    FechaInicio = DateAdd("m", -1, FechaInicio)
                    FechaInicio = DateSerial(Year(FechaInicio), Month(FechaInicio) + 0, 1)
                    FechaFinal = DateSerial(Year(FechaInicio), Month(FechaInicio) + 1, 0)
                Case CheckHoyMovimientos.Checked
                    FechaInicio = Now
                    FechaFinal = Now
                Case CheckTodasMovimientos.Checked
                    ' The Todas option sets both bounds to the current time minus one day.
                    FechaInicio = Now.AddDays(-1)
                    FechaFinal = Now.AddDays(-1)
            End Select
        End If


        Dim Op As New Dictionary(Of String, String)
        ' The dictionary holds strings, so the dates and numbers are converted to text with
        ' implicit conversion.
        Op("FecIni") = FechaInicio
        Op("FecFin") = FechaFinal
        Op("Tipo") = 0
        Op("codloc") = CmbCodlocMovimientosCierre.SelectedValue


        ' State index 0 sends -1, index 1 sends 0 and index 2 sends 1. Any other index leaves the
        ' "estado" key absent.
        If CmbMovimientoEstado.SelectedIndex = 0 Then Op("estado") = -1
        If CmbMovimientoEstado.SelectedIndex = 1 Then Op("estado") = 0
        If CmbMovimientoEstado.SelectedIndex = 2 Then Op("estado") = 1
        Op("caja") = CmbCajas.SelectedValue.ToString

        Op("cajero") = CmbMovimientosCajeros.SelectedValue.ToString

        DgvListaMovimientosdeCaja.BackgroundColor = Color.White
        ' Unbinding and clearing the columns first ensures the formatting step sees only the
        ' columns of the new result. DoEvents lets the loading message paint before the query
        ' blocks the UI thread.
        DgvListaMovimientosdeCaja.DataSource = Nothing
        DgvListaMovimientosdeCaja.Columns.Clear()
        LblInfoListadoCierre.Text = "Cargando Datos Espere un Momento ... "
        Application.DoEvents()
        Dim ds As System.Data.DataSet = unEncabezado.ListaMovimientosCaja(Op)
        ' The grid is bound only when the result has a table. The tab selection, row count and
        ' formatting run in either case. The formatting relies on the columns bound here.
        If ds.Tables.Count > 0 Then
            DgvListaMovimientosdeCaja.DataSource = ds.Tables(0)
            SuperTabItemListadoCierre.Visible = True
            SuperTabControl1.SelectedTab = SuperTabItemListadoCierre
        End If


        SuperTabControl1.SelectedTab = SuperTabItemListadoCierre
        LblInfoListadoCierre.Text = Format(DgvListaMovimientosdeCaja.RowCount, "N0") & " Resultados"

        FormatoListadoMovimientosDeCaja()
        ' The grid Tag is set to 1 before totals are computed. Totals are then computed for
        ' indexes 1 through 7 in order.
        DgvListaMovimientosdeCaja.Tag = 1
        TotalesGrillaMovimientos(1)
        TotalesGrillaMovimientos(2)
        TotalesGrillaMovimientos(3)
        TotalesGrillaMovimientos(4)
        TotalesGrillaMovimientos(5)
        TotalesGrillaMovimientos(6)
        TotalesGrillaMovimientos(7)

    End Sub

    Private Sub FormatoListadoMovimientosDeCaja()


        With DgvListaMovimientosdeCaja
            .AllowUserToAddRows = False
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .ScrollBars = ScrollBars.Both
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            .BackgroundColor = Color.White

        End With

        ' All columns are hidden first, so any column not named below stays out of view. Each
        ' named column is then shown with its own header, width, alignment and display position.
        For Each col As DataGridViewColumn In DgvListaMovimientosdeCaja.Columns
            col.Visible = False
        Next
        ' The closing number column sizes itself to its cell contents, with a minimum width of 50.
        With DgvListaMovimientosdeCaja.Columns("correlativo")
            .HeaderText = "N° Cierre"
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 0
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .MinimumWidth = 50
        End With

        With DgvListaMovimientosdeCaja.Columns("estado")
            .Width = 60
            .HeaderText = "Estados"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            .DisplayIndex = 1

        End With

        With DgvListaMovimientosdeCaja.Columns("fechainicio")
            .Width = 100
            .HeaderText = "Fecha Apertura"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 2
        End With

        With DgvListaMovimientosdeCaja.Columns("fechacierre")
            .Width = 100
            .HeaderText = "Fecha Cierre"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 3
        End With

        ' No column is given DisplayIndex 4. Setting a DisplayIndex shifts the other columns, so
        ' the final order follows the order of these assignments.
        With DgvListaMovimientosdeCaja.Columns("nomsuc")
            .Width = 100
            .HeaderText = "Sucursal"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 5
        End With


        With DgvListaMovimientosdeCaja.Columns("nomcaja")
            .Width = 70
            .HeaderText = "Cajas"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 6
        End With

        ' The cashier code column is configured but kept hidden. nomcajero is later given the same
        ' DisplayIndex 7.
        With DgvListaMovimientosdeCaja.Columns("cajero")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Width = 70
            .HeaderText = "Codigo Cajero"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = False
            .DisplayIndex = 7

        End With

        With DgvListaMovimientosdeCaja.Columns("nomcajero")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Width = 110
            .HeaderText = "Cajeros"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 7

        End With
        ' The amount columns from here to the difference column use the "N0" format, showing whole
        ' numbers with group separators.
        With DgvListaMovimientosdeCaja.Columns("monto")
            .Width = 70
            .HeaderText = "Monto Apertura"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 8
            .DefaultCellStyle.Format = "N0"
        End With

        With DgvListaMovimientosdeCaja.Columns("totalventas")
            .Width = 70
            .HeaderText = "Ventas del Día"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 9
            .DefaultCellStyle.Format = "N0"
        End With
        With DgvListaMovimientosdeCaja.Columns("totalentradas")
            .Width = 70
            .HeaderText = "Total Entradas"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 10
            .DefaultCellStyle.Format = "N0"

        End With

        With DgvListaMovimientosdeCaja.Columns("totalsalidas")
            .Width = 70
            .HeaderText = "Total Salidas"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 11
            .DefaultCellStyle.Format = "N0"

        End With
        With DgvListaMovimientosdeCaja.Columns("efectivocaja")
            .Width = 70
            .HeaderText = "Efectivo Caja"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 12
            .DefaultCellStyle.Format = "N0"

        End With

        With DgvListaMovimientosdeCaja.Columns("efectivo")
            .Width = 70
            .HeaderText = "Efectivo Sistema"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 13
            .DefaultCellStyle.Format = "N0"

        End With

        With DgvListaMovimientosdeCaja.Columns("diferencia")
            .Width = 70
            .HeaderText = "direfencia caja"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 14
            .DefaultCellStyle.Format = "N0"
        End With


        With DgvListaMovimientosdeCaja.Columns("comentario")
            .Width = 140
            .HeaderText = "Comentario cierre"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 15

        End With

        With DgvListaMovimientosdeCaja.Columns("numerocomprobante")
            .Width = 60
            .HeaderText = "N° Compro."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 16

        End With

        With DgvListaMovimientosdeCaja.Columns("destipocomprobante")
            .Width = 45
            .HeaderText = "Tipo Compro."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 17

        End With


    End Sub

    Private Sub DgvListaMovimientosdeCaja_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvListaMovimientosdeCaja.CellDoubleClick
        ' Header row and row-header clicks report negative indexes and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex < 0 Then Exit Sub
        ' The closing number comes from the current row's correlativo cell.
        Dim Idcorrelativo As Long = DgvListaMovimientosdeCaja.CurrentRow.Cells("correlativo").Value
        For Each f As Form In My.Application.OpenForms
            If f.Name = FrmCerrarCaja.Name Then
                ' An open FrmCerrarCaja for the same closing number is shown and activated instead
                ' of opening a duplicate. The comparison reads IdCorrelativo.Value from the open
                ' form.
                If Idcorrelativo = DirectCast(f, FrmCerrarCaja).IdCorrelativo.Value Then
                    f.Show()
                    f.Activate()
                    Exit Sub
                End If
            End If
        Next
        Dim Frm As New FrmCerrarCaja
        ' A new form gets Tag 1 and the closing number in correlativogrilla before Show.
        Frm.Tag = 1
        Frm.correlativogrilla = Idcorrelativo
        Frm.Show()
    End Sub
End Class
