' Adds two groups of behavior to the main ribbon form: a background poller that imports paid
' online-store orders as local sales orders, and the parking-lot commands. The poller runs on
' BackgroundWorker4. On each pass it rereads the sales parameters and fetches one page of orders.
' It saves each new paid order as a header and then its lines, and each line gets an id from
' NuevoIdLinea. The parking handlers open or reuse child windows, start external plate-reader
' programs with a pipe-separated argument string, and fill a grid through FiltrarEstacionamiento,
' which also feeds vale printing from the selected row.
#Region "Imports"
Imports DevComponents.DotNetBar
Imports System.IO
Imports System.Data.SqlClient
Imports PeldarexControles.PeldarexFunciones

Imports PeldarexUtiles.DefaultValuesExtensions
Imports Soltarix
Imports ExternalClass
#End Region

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Sales parameters reread by the poller at the start of every pass. Leer must return True
    ''' before the enable flag, credentials, VAT rate and delay are used.
    ''' </summary>
    Private ParametrosVentas As ParametrosVen
    Private valorBruto1 As Decimal

#Region "Ecommerce"
    ''' <summary>
    ''' Runs until cancellation. Each pass reloads the parameters. Only when the store link is
    ''' enabled and both login and key are non-empty does it request the order count and one page of
    ''' orders. The page advances after a non-empty page and resets to 1 after an empty page or a
    ''' change in the total count, so pages are walked in a cycle. Any exception ends the pass
    ''' without a message, and the sleep and cancel check still follow.
    ''' </summary>
    Private Sub BackgroundWorker4_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker4.DoWork
        ' cant_ant and Primer live for the whole loop, so the first count read only seeds the
        ' baseline and does not reset the page.
        Dim cant_ant As Integer = 0
        Dim Primer As Boolean = False
        Dim cantidad As Double = 0
        While True
            If ParametrosVentas.Leer = True Then
                If ParametrosVentas.Ecomhabilitar Then
                    If ParametrosVentas.Ecomclave <> "" And ParametrosVentas.Ecomlogin <> "" Then
                        Try
                            Dim config As New Ecommerce.Config(ParametrosVentas.Ecomlogin, ParametrosVentas.Ecomclave)
                            'Obtener ordenes
                            Dim paid As Boolean = False
                            Dim o As New Ecommerce.Orders()
                            Dim orden As New List(Of Ecommerce.Orders)
                            Dim aux As New Ecommerce.CountOrder()

                            ' The order count is kept as the baseline; any later count that
                            ' differs from it sends the fetch back to page 1 and becomes the new
                            ' baseline.
                            aux = o.GetCountOrders(config._login, config._auth)
                            If Not Primer Then
                                cant_ant = aux.Count
                                Primer = True
                            End If
                            Dim Actual = aux.Count
                            If cant_ant <> Actual Then
                                page = 1
                                cant_ant = Actual
                            End If
                            orden = o.GetOrders(config._login, config._auth, page)
                            Dim NewPedido As New ClsPedido(strcon)
                            Dim NewCliente As New Clientes(strcon)
                            Dim NewArticulo As New Articulos(strcon)
                            ' An empty page means the list has been passed. The Else branch
                            ' restarts at page 1 for the next pass.
                            If orden.Count > 0 Then
                                For Each row As Ecommerce.Orders In orden
                                    NewPedido.coddoc = 2 ' Numero de documento
                                    NewPedido.idjumpseller = row.Order.Id 'ID de pedido en jumpseller
                                    ' An order is imported only when LeerPedidoJumpseller returns
                                    ' False for its store id and its status text is exactly Paid.
                                    ' An order that is found on a later pass is skipped, and
                                    ' unpaid orders are never imported.
                                    If (Not NewPedido.LeerPedidoJumpseller And row.Order.Status.ToString() = "Paid") Then ' Si no existe y el pedido esta pagado
                                        ' The document number is one more than the last stored one
                                        ' when UltimoDocto finds one, so 150 becomes 151.
                                        ' Otherwise numbering starts at 1.
                                        If NewPedido.UltimoDocto Then
                                            NewPedido.numdoc = (CDbl(NewPedido.numdoc) + 1)
                                        Else
                                            NewPedido.numdoc = 1
                                        End If
                                        ' Only the first 10 characters of the completion timestamp
                                        ' are parsed by CDate, so the parse follows the current
                                        ' culture. A CompletedAt shorter than 10 characters makes
                                        ' Substring throw and ends the pass.
                                        Dim pagado = row.Order.CompletedAt.Substring(0, 10) 'Fecha
                                        Dim fech = CDate(pagado)
                                        NewPedido.fecha_ingreso = Format(fech, "dd/MM/yyyy")
                                        NewPedido.fechatermino = Format(fech, "dd/MM/yyyy")
                                        NewPedido.FechaValidez = Format(fech, "dd/MM/yyyy")
                                        NewPedido.cliente = "66666666" ' Agregar RUT pre seteado
                                        NewCliente.rutcte = NewPedido.cliente
                                        ' Loading the fixed customer fills NewCliente, whose
                                        ' salesperson, price list and payment terms are copied
                                        ' into the order below.
                                        NewCliente.Leer()
                                        NewPedido.cotizacion = ""
                                        NewPedido.orden_compra = "0"
                                        NewPedido.sucursal = 1
                                        NewPedido.contacto = 1
                                        ' Single quotes are stripped from the shipping address
                                        ' before it is saved.
                                        NewPedido.dir_despacho = row.Order.ShippingAddress.Address.Replace("'", "")
                                        NewPedido.com_des = row.Order.ShippingAddress.Municipality
                                        NewPedido.ciu_des = row.Order.ShippingAddress.City
                                        NewPedido.vendedor = NewCliente.codven 'AGREGAR VENDEDOR SEGUN CLIENTE. ANTES IBA VACIO
                                        ' Dots are removed from the text form of the discount.
                                        NewPedido.descuentoglo = row.Order.Discount.ToString.Replace(".", "")
                                        NewPedido.poriva = CInt(ParametrosVentas.moniva)
                                        NewPedido.plazoentrega = ""
                                        NewPedido.cod_articulo = ""
                                        NewPedido.cantidad = cantidad.ToString.Replace(",", ".")
                                        NewPedido.listaprecio = NewCliente.codlis
                                        ' The header price is the order total, which includes VAT.
                                        NewPedido.precio = Convert.ToDecimal(row.Order.Total.ToString())
                                        NewPedido.moneda = 0
                                        NewPedido.forma_pago = NewCliente.codpag
                                        NewPedido.cantidad_dias = 0
                                        NewPedido.estado = 1 'Estado emitido
                                        NewPedido.comentarios = ""
                                        NewPedido.tasa = 1
                                        NewPedido.analisis = 0
                                        NewPedido.codloc = 1
                                        NewPedido.moneda = 1
                                        NewPedido.costo = 1
                                        NewPedido.codbod = 1 ' Se agrega este parametro al guardar
                                        ' A is the net amount, total × 100 / (100 + VAT rate), and
                                        ' B is the VAT part, total minus net. With a total of
                                        ' 11900 and a rate of 19, A is 10000 and B is 1900.
                                        Dim A As Decimal = Decimal.Divide(Decimal.Multiply(CDec(100), Convert.ToDecimal(row.Order.Total.ToString())), Decimal.Add(Convert.ToDecimal(ParametrosVentas.moniva), CDec(100)))
                                        Dim B As Decimal = New Decimal(NewPedido.precio - Convert.ToDouble(A))
                                        NewPedido.mon_iva = B
                                        NewPedido.exento = 0
                                        NewPedido.mon_exento = 0
                                        NewPedido.totimpadi = 0
                                        NewPedido.tipoVenta = 0
                                        NewPedido.desde_cotizacion = 0
                                        NewPedido.idjumpseller = row.Order.Id
                                        NewPedido.pordescuentoglo = CStr(0).F2_FormattedValue
                                        Dim NumLin As Integer = 1
                                        ' Lines are written only when Grabar reports success for
                                        ' the header.
                                        If NewPedido.Grabar(True, jumpseller:=True) Then
                                            ' Every product line reuses the same NewPedido object,
                                            ' so the line fields are overwritten before each
                                            ' Grabar_Detalle call.
                                            For Each detalle As Ecommerce.ProductOrders In row.Order.Products
                                                NewPedido.numlin = NumLin
                                                NewArticulo.idJumpSeller = detalle.Id
                                                ' A product with no local article matching its store
                                                ' id is skipped and produces no line.
                                                If NewArticulo.LeerJumpseller() Then
                                                    Dim valorneto As Decimal = Convert.ToDecimal(detalle.Price.ToString)
                                                    NewPedido.cod_articulo = NewArticulo.codbus
                                                    NewPedido.cantidad = detalle.Qty
                                                    ' The line net price uses the same formula as the
                                                    ' header, so a gross price of 1190 at a rate of 19
                                                    ' gives 1000. Both prices are stored as text with
                                                    ' the comma replaced by a dot.
                                                    Dim precioNeto As Decimal = Decimal.Divide(Decimal.Multiply(CDec(100), Convert.ToDecimal(detalle.Price.ToString)), Decimal.Add(Convert.ToDecimal(ParametrosVentas.moniva), CDec(100)))
                                                    NewPedido.preunibruto = valorneto.ToString.Replace(",", ".")
                                                    NewPedido.precio = precioNeto.ToString.Replace(",", ".")
                                                    NewPedido.porcdescuento = 0
                                                    NewPedido.descuento = 0
                                                    NewPedido.glosa = ""
                                                    NewPedido.canalt = 0
                                                    NewPedido.porcadicional = 0
                                                    NewPedido.codcen = 1
                                                    NewPedido.adicional = 0
                                                    NewPedido.tip_adicional = 0
                                                    NewPedido.nomart = NewArticulo.nomart
                                                    NewPedido.imp_base = 0
                                                    NewPedido.imp_variable = 0
                                                    ' Each line gets a fresh 8-character uppercase id
                                                    ' from NuevoIdLinea.
                                                    NewPedido.idlinea = NuevoIdLinea()
                                                    NewPedido.idlinea = NewPedido.idlinea.ToString().Trim 'Limpiar nuevo IdLinea
                                                    NewPedido.descuentolinealneto = 0
                                                    NewPedido.pos_item = 0
                                                    NewPedido.fechaentrega = Format(fech, "dd/MM/yyyy")
                                                    NewPedido.dirdes = row.Order.ShippingAddress.Address.Replace("'", "")
                                                    ' NumLin advances only after a line saves, so
                                                    ' skipped or failed products leave no gap in line
                                                    ' numbers.
                                                    If NewPedido.Grabar_Detalle Then
                                                        paid = True
                                                        NumLin += 1
                                                    End If
                                                End If
                                            Next
                                        End If
                                        NumLin = 1
                                    End If
                                Next
                                ' A page that had orders moves the next pass to the following
                                ' page.
                                page += 1
                            Else
                                page = 1
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End If
            ' The delay is read from the parameters on each pass. Cancellation is only noticed
            ' after the sleep ends, so stopping can take up to one full delay.
            Threading.Thread.Sleep(ParametrosVentas.Ecomdelay)
            If BackgroundWorker4.CancellationPending Then Exit While
        End While
    End Sub
    ''' <summary>
    ''' Takes the first dash-separated group of a new GUID, which gives 8 uppercase hexadecimal
    ''' characters. These are random, so uniqueness across lines is likely but not guaranteed.
    ''' </summary>
    Private Function NuevoIdLinea() As String
        Return System.Guid.NewGuid().ToString().Split("-")(0).ToUpper
    End Function

    ''' <summary>
    ''' Uses the default form instance, so repeated clicks show and bring forward the same window.
    ''' </summary>
    Private Sub BtnIngresoArticulosMasivo_Click(sender As Object, e As EventArgs) Handles BtnCargaMasivaArt.Click
        FrmCargaMasivaArticulos.Show()
        FrmCargaMasivaArticulos.Activate()
    End Sub
    Private Sub BackgroundWorker4_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker4.RunWorkerCompleted
    End Sub
#End Region

#Region "Estacionamiento"

    ''' <summary>
    ''' Gathers settings for the self-service checkout window and shows it. The gross value and its
    ''' type come from ObtenerValorBrutoEstacionamiento. The header lines and time limits come from
    ''' the ESTACIONAMIENTO section of the ini file, and the port and timeout come from the PUNTO
    ''' VENTA section.
    ''' </summary>
    Private Sub btnAutoServicio_Click(sender As Object, e As EventArgs) Handles btnAutoServicio.Click
        Dim TipoValor = ""
        Dim ValorBruto = 0D
        ' TipoValor and ValorBruto are filled by reference.
        ObtenerValorBrutoEstacionamiento(TipoValor, ValorBruto)
        Dim ini As New CIniClass
        ini.Archivo = dirini

        Dim cabezera1 = ini.LeeIni("ESTACIONAMIENTO", "HORARIO_LINEA_1", "")
        Dim cabezera2 = ini.LeeIni("ESTACIONAMIENTO", "HORARIO_LINEA_2", "")
        Dim TiempoMin = ini.LeeIni("ESTACIONAMIENTO", "TIEMPO_MINIMO", "14")
        Dim TiempoMax = ini.LeeIni("ESTACIONAMIENTO", "TIEMPO_MAXIMO", "420")

        ' Printer entry 39 is an @-separated string, and its third field is passed on. The default
        ' @@@ splits into empty fields, so an empty string is passed. A value with fewer than two
        ' @ signs makes the index fail.
        Dim s = ini.LeeIni("CONFIG_PRINTER", "39", "@@@")
        Dim ContinuoEstacio = Split(s, "@")(2)
        Dim PuertoTbk As String = ini.LeeIni("PUNTO VENTA", "PUERTOTBK", "COM1")
        ' The ini text is converted to Integer implicitly, so a non-numeric value throws here.
        Dim Timeout As Integer = ini.LeeIni("PUNTO VENTA", "TBK_TIMEOUT", "150000")

        Dim salida As New FrmPosAutoServicio(My.DTE.Estructuras.Empresa.mdlEmpresa.RazonSocial, My.DTE.Estructuras.Empresa.mdlEmpresa.Direccion, ValorBruto.ToString,
                                             TiempoMin, TiempoMax, cabezera1, cabezera2, ContinuoEstacio,
                                             TipoValor, PuertoTbk, Timeout)
        salida.Show()
    End Sub

    ''' <summary>
    ''' Reuses an open entry window found by form name. ShowWindowAsync with 1 restores it from
    ''' minimized before activating it. A new window is created only when none is open.
    ''' </summary>
    Private Sub btnIngreso_Click(sender As Object, e As EventArgs) Handles btnIngreso.Click
        Dim xfrm As New Form
        For Each xfrm In My.Application.OpenForms
            If xfrm.Name = FrmEstacionamientoEntrada.Name Then
                ShowWindowAsync(xfrm.Handle, 1)
                xfrm.Activate()
                Exit Sub
            End If
        Next xfrm
        Dim MiForm As New FrmEstacionamientoEntrada()
        MiForm.Show()
        MiForm.Activate()
    End Sub

    ''' <summary>
    ''' Same reuse-by-name pattern as the entry window, without the restore call.
    ''' </summary>
    Private Sub btnSalida_Click(sender As Object, e As EventArgs) Handles btnSalida.Click
        Dim xfrm As New Form
        For Each xfrm In My.Application.OpenForms
            If xfrm.Name = FrmEstacionamientoSalida.Name Then
                xfrm.Activate()
                Exit Sub
            End If
        Next xfrm
        Dim MiForm As New FrmEstacionamientoSalida()
        MiForm.Show()
        MiForm.Activate()
    End Sub
    ''' <summary>
    ''' Same lookup by form name. A new discounts window is created only when none is open.
    ''' </summary>
    Private Sub BtnDescuentoEst_Click(sender As Object, e As EventArgs) Handles BtnDescuentoEst.Click
        Dim xfrm As New Form
        For Each xfrm In My.Application.OpenForms
            If xfrm.Name = FrmDescuentosEstacionamiento.Name Then
                xfrm.Activate()
                Exit Sub
            End If
        Next xfrm
        Dim MiForm As New FrmDescuentosEstacionamiento()
        MiForm.Show()
        MiForm.Activate()
    End Sub

    ''' <summary>
    ''' Starts the external entry plate-reader program only when three things hold: the program
    ''' exists under the Estacionamiento folder, a parking article is set in venParametros, and that
    ''' article has a nonzero gross value in venListaDetalleRango.
    ''' </summary>
    Private Sub btnEstLprEntrada_Click(sender As Object, e As EventArgs) Handles btnEstLprEntrada.Click
        Dim dirBin = System.AppDomain.CurrentDomain.BaseDirectory
        dirBin = Path.Combine(dirBin, "Estacionamiento", "LprEntrada", "PeldarexZktecoLprEntrada.exe")
        If Not File.Exists(dirBin) Then
            MsgBox("Estimado usuario esta opción no esta disponible. Instale la carpeta de estacionamiento.")
            Exit Sub
        End If
        ' The path goes into the start command unquoted, because start would take a leading quoted
        ' argument as the window title. It is therefore first passed through FormatPathToDos.
        dirBin = FormatPathToDos(dirBin)

        Dim bd As New BD(strcon)
        Dim sql = "SELECT TOP(1) estArticulo FROM venParametros"
        Dim codBarraEst = bd.obtenerValor(sql).ToString
        If String.IsNullOrWhiteSpace(codBarraEst) Then
            Info_Msgbox("Debe seleccionar un articulo en parametros", "Entrada de patentes")
            Exit Sub
        End If
        sql = "SELECT TOP(1) ISNULL(valorBruto1,0)  FROM venListaDetalleRango WHERE codbus=(SELECT TOP(1) estArticulo FROM venParametros)"
        Dim valor As Decimal

        ' A value that fails to parse stays 0 and is reported the same way as a missing price.
        Decimal.TryParse(bd.obtenerValor(sql).ToString, valor)
        If valor = 0 Then
            Info_Msgbox("El articulo no tiene valor bruto asignado", "Entrada de patentes")
            Exit Sub
        End If

        ' The arguments travel as one quoted, pipe-separated string: uppercase trade name,
        ' connection string, ini path, login id and gross price.
        Dim cadena = $"start {dirBin} ""{unRegistro.nombrefantasia.ToUpper}|{strcon}|{dirini}|{login_id}|{valor}"""
        ExecuteCommand(cadena)
    End Sub

    Private Sub btnEstLprSalida_Click(sender As Object, e As EventArgs) Handles btnEstLprSalida.Click
        Dim dirBin = System.AppDomain.CurrentDomain.BaseDirectory
        dirBin = Path.Combine(dirBin, "Estacionamiento", "LprSalida", "PeldarexZktecoLprSalida.exe")
        If Not File.Exists(dirBin) Then
            MsgBox("Estimado usuario esta opción no esta disponible. Instale carpeta de estacionamiento.")
            Exit Sub
        End If
        dirBin = FormatPathToDos(dirBin)

        ' The exit program gets the same fields as the entry program, without the price.
        Dim cadena = $"start {dirBin} ""{unRegistro.nombrefantasia.ToUpper}|{strcon}|{dirini}|{login_id}"""
        ExecuteCommand(cadena)

    End Sub

    ''' <summary>
    ''' Shows the parking tab, runs the first search, and only then attaches the filter events, so
    ''' the initial load is not triggered through the controls' events.
    ''' </summary>
    Private Sub BtnEstacionamiento_Click(sender As Object, e As EventArgs) Handles btnGrillaEstacionamiento.Click
        stiEstacionamiento.Visible = True
        SuperTabControl1.SelectedTab = stiEstacionamiento
        dgvEstacionamiento.AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
        dgvEstacionamiento.AutoGenerateColumns = False

        'Inicializa la búsqueda
        FiltrarEstacionamiento(New Object, New EventArgs)

        'Recuperamos los eventos
        AddHandler rbMesActual.CheckedChanged, AddressOf FiltrarEstacionamiento
        AddHandler rbMesAnterior.CheckedChanged, AddressOf FiltrarEstacionamiento
        AddHandler rbHoy.CheckedChanged, AddressOf FiltrarEstacionamiento
        AddHandler rbFecTodas.CheckedChanged, AddressOf FiltrarEstacionamiento
        AddHandler rbEstValesDeuda.CheckedChanged, AddressOf FiltrarEstacionamiento
        AddHandler rbEstValesPendientes.CheckedChanged, AddressOf FiltrarEstacionamiento
        AddHandler rbEstValesCerrados.CheckedChanged, AddressOf FiltrarEstacionamiento
        AddHandler rbEstValesTodos.CheckedChanged, AddressOf FiltrarEstacionamiento
        AddHandler btnEstFiltrar.Click, AddressOf FiltrarEstacionamiento
    End Sub

    ''' <summary>
    ''' Chr(13) is Enter. Marking the key handled stops it from reaching the text box after the
    ''' search runs.
    ''' </summary>
    Private Sub Keypress_Enter(sender As Object, e As KeyPressEventArgs) Handles txtEstPatente.KeyPress
        'Validamos si usamos enter
        If e.KeyChar = Chr(13) Then
            FiltrarEstacionamiento(New Object, New EventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub CerrarGrillaEstacionamiento_Click(sender As Object, e As EventArgs) Handles btnEstCerrar.Click
        stiEstacionamiento.Visible = False
    End Sub

    ''' <summary>
    ''' Builds a date range and a status type from the filter controls, runs
    ''' sp_venEstacionamientoListar, and binds the result to the grid with a total of the monto
    ''' column. The filtrandoEstacionamiento flag makes a call return at once while a search is
    ''' running. Finally clears the flag even when the query fails.
    ''' </summary>
    Private Sub FiltrarEstacionamiento(sender As Object, e As EventArgs)
        If filtrandoEstacionamiento Then Exit Sub
        Try
            filtrandoEstacionamiento = True
            Dim dt As New DataTable
            Dim Tipo = 0

            Dim fechaDesde As Date
            Dim fechaHasta As Date

            ' Tipo 0 means no status filter. If several of these radio buttons were checked, the
            ' later assignment wins.
            If rbEstValesPendientes.Checked Then Tipo = 1
            If rbEstValesCerrados.Checked Then Tipo = 2
            If rbEstValesDeuda.Checked Then Tipo = 3


            Dim estilo As New DataGridViewCellStyle

            'Formato de tiempo
            If chEstRango.Checked Then
                ' A manual range spans whole days, from 00:00:00 of the start date to 23:59:59 of
                ' the end date.
                fechaDesde = New Date(dtpEstDesde.Value.Year, dtpEstDesde.Value.Month, dtpEstDesde.Value.Day, 0, 0, 0)
                fechaHasta = New Date(dtpEstHasta.Value.Year, dtpEstHasta.Value.Month, dtpEstHasta.Value.Day, 23, 59, 59)
            Else
                Dim sFiltroPorFechas As String
                sFiltroPorFechas = If(rbHoy.Checked, "Hoy",
                        If(rbEstAyer.Checked, "Ayer",
                            If(rbMesActual.Checked, "MesActual",
                                If(rbMesAnterior.Checked, "MesAnterior", "Todas"))))

                Select Case sFiltroPorFechas
                    Case "Hoy"
                        ' Today runs from midnight to one second before the next midnight. The t
                        ' format then shows only the time in the entry and exit columns.
                        fechaDesde = DateSerial(Year(Now), Month(Now), Now.Day)
                        fechaHasta = fechaDesde.AddDays(1).AddSeconds(-1)
                        estilo.Format = "t"
                    Case "Ayer"
                        fechaDesde = DateSerial(Now.AddDays(-1).Year, Now.AddDays(-1).Month, Now.AddDays(-1).Day)
                        fechaHasta = fechaDesde.AddDays(1).AddSeconds(-1)
                        estilo.Format = "t"
                    Case "MesActual"
                        ' Month ranges end one second before the next month begins, for example 1
                        ' Mar 00:00:00 to 31 Mar 23:59:59.
                        fechaDesde = DateSerial(Now.Year, Now.Month, 1)
                        fechaHasta = fechaDesde.AddMonths(1).AddSeconds(-1)
                    Case "MesAnterior"
                        fechaDesde = DateSerial(Now.AddMonths(-1).Year, Now.AddMonths(-1).Month, 1)
                        fechaHasta = fechaDesde.AddMonths(1).AddSeconds(-1)
                    Case "Todas"
                        ' Todas covers 1900-01-01 through the last second of the current year.
                        fechaDesde = DateSerial(1900, 1, 1)
                        fechaHasta = New Date(Now.Year, 12, 31, 23, 59, 59)
                End Select
            End If

            'Formatear la columna Entrada y Salida
            dgvEstacionamientoEntrada.DefaultCellStyle = estilo
            dgvEstacionamientoSalida.DefaultCellStyle = estilo

            'Realizamos la consulta
            Using cn As New SqlConnection(strcon)
                Using cmd As New SqlCommand("sp_venEstacionamientoListar", cn)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandTimeout = 180
                    cmd.Parameters.Add("@fecini", SqlDbType.DateTime).Value = fechaDesde
                    cmd.Parameters.Add("@fecfin", SqlDbType.DateTime).Value = fechaHasta
                    cmd.Parameters.Add("@tipo", SqlDbType.Int).Value = Tipo
                    ' Plate and vale text are trimmed, and an empty box sends an empty string.
                    cmd.Parameters.AddWithValue("@patente", txtEstPatente.Text.Trim)
                    cmd.Parameters.AddWithValue("@vale", txtEstVales.Text.Trim)
                    cn.Open()
                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        dt.Load(dr)
                    End Using
                End Using
            End Using
            dgvEstacionamiento.DataSource = dt

            ' A sum over an empty table yields DBNull, which formats as an empty total. N0 adds
            ' thousands separators and drops decimals.
            txtEstTotal.Text = String.Format("{0:N0}", dt.Compute("Sum(monto)", ""))
            If Tipo = 1 Then
                lblEstNumRegistros.Text = $"Pendientes: {dt.Rows.Count}"
            Else
                lblEstNumRegistros.Text = $"Cant. Registros: {dt.Rows.Count}"
            End If

        Catch ex As Exception
            Info_Msgbox(ex.Message, "Grilla Estacionamiento")
        Finally
            filtrandoEstacionamiento = False
        End Try
    End Sub

    ''' <summary>
    ''' Prints a vale for the selected row through a compiled report in the Informes folder. The
    ''' output goes straight to the imp_Estacionamiento printer.
    ''' </summary>
    Private Sub btnEstImprimirVale_Click(sender As Object, e As EventArgs) Handles btnEstImprimirVale.Click
        Dim filaAimprimir = dgvEstacionamiento.CurrentRow
        If IsNothing(filaAimprimir) Then
            Info_Msgbox("Seleccione la fila que desea imprimir el vale de estacionamiento", "Grilla Estacionamiento")
            Exit Sub
        End If

        Dim rutaInforme = My.Application.Info.DirectoryPath
        rutaInforme = Path.Combine(rutaInforme, "Informes")
        Dim TipoInforme = "Informe"
        Dim vResPath = "VenValeEstacionamiento.dll"
        vResPath = Path.Combine(rutaInforme, vResPath)
        Dim report As New Stimulsoft.Report.StiReport
        report = Stimulsoft.Report.StiReport.GetReportFromAssembly(vResPath, True)

        ' The entry cell must hold a value CDate can convert, or the print stops here with an
        ' exception.
        report("fechaIngreso") = CDate(filaAimprimir.Cells("dgvEstacionamientoEntrada").Value)
        report("patente") = filaAimprimir.Cells("dgvEstacionamientoPatente").Value.ToString
        ' Only the first 12 characters of the barcode go to the report. A shorter value makes
        ' Substring throw.
        report("codEstacionamiento") = filaAimprimir.Cells("dgvEstacionamientoCodBarra").Value.ToString.Substring(0, 12)

        Dim Settings As New Drawing.Printing.PrinterSettings()

        Settings.PrinterName = imp_Estacionamiento
        Settings.PrintFileName = report.ReportName

        ' False suppresses the print dialog.
        report.Print(False, Settings)
    End Sub

    ''' <summary>
    ''' Looks up the closing-report window by its literal name before creating a new one.
    ''' </summary>
    Private Sub BtnInformeComple_Click(sender As Object, e As EventArgs) Handles BtnInformeComple.Click
        For Each xfrm As Form In My.Application.OpenForms
            If xfrm.Name = "FrmCierreEstacionamiento" Then
                xfrm.Activate()
                Exit Sub
            End If
        Next xfrm
        Dim MiForm As New FrmCierreEstacionamiento()
        MiForm.Show()
        MiForm.Activate()
    End Sub
#End Region

End Class
