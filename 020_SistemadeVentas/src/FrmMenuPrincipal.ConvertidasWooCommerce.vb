Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.Editors
Imports ClosedXML.Excel
Imports System.ComponentModel
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    ''' <summary>
    ''' Every column is hidden first, and then only the listed ones are shown in a fixed order. Each
    ''' name must exist in the grid's data source: `Columns("x")` returns Nothing for an unknown
    ''' name, and the `With` block then throws at its first property.
    ''' </summary>
    Private Sub FormatGridConvertidas()

        With DgvListaConvertidas
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .AllowUserToResizeColumns = True
            .ScrollBars = ScrollBars.Both
            .BorderStyle = BorderStyle.FixedSingle
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Font = New System.Drawing.Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .BackgroundColor = Color.White
            .AllowUserToAddRows = False
        End With

        ' Any column the data source adds later stays hidden unless it is listed below.
        For Each C As DataGridViewColumn In DgvListaConvertidas.Columns
            C.Visible = False
        Next

        With DgvListaConvertidas.Columns("rut")
            .Width = 80
            .HeaderText = "Rut"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 0
        End With

        With DgvListaConvertidas.Columns("nombreContacto")
            .MinimumWidth = 80
            .HeaderText = "Cliente Potencial"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 1
        End With

        With DgvListaConvertidas.Columns("correo")
            .Width = 150
            .HeaderText = "Correo"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 2
        End With
        With DgvListaConvertidas.Columns("telefono")
            .Width = 80
            .HeaderText = "Teléfono"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Of the visible columns, only telefono is left editable; every other shown column is
            ' set ReadOnly.
            .ReadOnly = False
            .Visible = True
            .DisplayIndex = 3
        End With
        With DgvListaConvertidas.Columns("estado")
            .Width = 80
            .HeaderText = "Estado"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 4
        End With
        With DgvListaConvertidas.Columns("canal")
            .Width = 80
            .HeaderText = "Canal"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 5
        End With


        With DgvListaConvertidas.Columns("ingreso")
            .Width = 120
            .HeaderText = "Ingreso Esperado"
            ' The ParametrosVen setting picks the format. For 1234.4, N2 shows 1,234.40 and N0
            ' shows 1,234, with separators following the current culture.
            If ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 6
        End With


        With DgvListaConvertidas.Columns("probabilidad")
            .Width = 120
            .HeaderText = "Probabilidad %"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 7
        End With

        With DgvListaConvertidas.Columns("oportunidad")
            .Width = 150
            .HeaderText = "Oportunidad"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 8
        End With

        With DgvListaConvertidas.Columns("fecIngreso")
            .Width = 70
            .HeaderText = "Fecha Ingreso"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 9
        End With
        With DgvListaConvertidas.Columns("idCotizacion")
            .Width = 70
            .HeaderText = "Cotización"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 10
        End With

        With DgvListaConvertidas.Columns("total")
            .Width = 150
            .HeaderText = "Total Neto"
            If ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 11
        End With
        ' The id column stays hidden but must remain in the grid, because AbrirOportunidad reads
        ' the record to open from `Cells("id")`.
        With DgvListaConvertidas.Columns("id")
            .HeaderText = "Id"
            .Visible = False
            .DisplayIndex = 12
        End With
        With DgvListaConvertidas.Columns("nomven")
            .Width = 120
            .HeaderText = "Vendedor Asignado"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ReadOnly = True
            .Visible = True
            .DisplayIndex = 13
        End With
        With DgvListaConvertidas.Columns("codven")
            .Visible = False
            .DisplayIndex = 14
        End With

    End Sub
    ''' <summary>
    ''' The flag is reset before the dialog opens. If it is still False when the dialog closes, the
    ''' textbox keeps its previous text; otherwise it takes numerodoc. Disposing the
    ''' default-instance form means the next click works with a fresh instance.
    ''' </summary>
    Private Sub txtIdCotización_ButtonCustomClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIdCotización.ButtonCustomClick
        datos_lookup = False
        codigodoc = 1
        ayuDoctosCot.ShowDialog()
        ayuDoctosCot.Dispose()
        If datos_lookup = True Then
            txtIdCotización.Text = numerodoc
            If txtIdCotización.Text = "" Then Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Closes the converted tab by hiding its tab item; the grid keeps its data.
    ''' </summary>
    Private Sub ButtonX33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX33.Click
        SuperTabItemConvertidas.Visible = False
    End Sub
    Private Sub ButtonX30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX30.Click
        Filtrar_Convertidas()
    End Sub
    ''' <summary>
    ''' Reuses an open FrmPedidosporArticulo whose tipo is 1 by activating it, and creates and shows
    ''' a new one only when none is found. ButtonItem23 below does exactly the same.
    ''' </summary>
    Private Sub BtnCotInfporVendedor_Click_1(sender As Object, e As EventArgs) Handles BtnCotInfporVendedor.Click
        Dim frm As New Form
        For Each frm In My.Application.OpenForms
            If frm.Name = FrmPedidosporArticulo.Name Then
                If DirectCast(frm, FrmPedidosporArticulo).tipo = 1 Then
                    frm.Activate()
                    Exit Sub
                End If
            End If
        Next
        Dim NewFrmPedidosporArticulo As New FrmPedidosporArticulo
        NewFrmPedidosporArticulo.tipo = 1
        NewFrmPedidosporArticulo.Show()
    End Sub

    Private Sub BtnCotInfporUniNeg_Click_1(sender As Object, e As EventArgs) Handles BtnCotInfporUniNeg.Click
        ' Each report button calls Informe with its own first code (2, 3 or 4 in this file) and 0
        ' as the second argument.
        Informe(2, 0)
    End Sub

    Private Sub BtnCotInfporAnalisis_Click_1(sender As Object, e As EventArgs) Handles BtnCotInfporAnalisis.Click
        Informe(3, 0)
    End Sub

    Private Sub ButtonItem23_Click_1(sender As Object, e As EventArgs) Handles ButtonItem23.Click
        Dim frm As New Form
        For Each frm In My.Application.OpenForms
            If frm.Name = FrmPedidosporArticulo.Name Then
                If DirectCast(frm, FrmPedidosporArticulo).tipo = 1 Then
                    frm.Activate()
                    Exit Sub
                End If
            End If
        Next
        Dim NewFrmPedidosporArticulo As New FrmPedidosporArticulo
        NewFrmPedidosporArticulo.tipo = 1
        NewFrmPedidosporArticulo.Show()
    End Sub
    Private Sub ButtonItem24_Click_1(sender As Object, e As EventArgs) Handles ButtonItem24.Click
        Informe(4, 0)
    End Sub


    ''' <summary>
    ''' Each pass rereads the parameters, so settings edited while the worker runs apply from the
    ''' next pass. The sleep and the cancellation check sit inside the enabled-and-configured
    ''' branch, so only passes that contact the store reach them.
    ''' </summary>
    Private Sub BackgroundWorker5_WooCommerce_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker5_WooCommerce.DoWork
        ' The header quantity at `Pedido.cantidad` is the text of this Double. It is not assigned
        ' in this method, so it stays 0.
        Dim cantidad As Double
        While True

            Dim param As New ParametrosVen(StrCon)
            If param.Leer() Then
                If param.woocomhabilitar Then
                    ' The credentials tested here are the values just read, which the request
                    ' itself also uses.
                    If param.woocom_comsumerkey <> "" And param.woocom_comsumersecret <> "" And param.woocom_dominio <> "" Then

                        Try
                            Dim config As New ExternalClass.Woocommerce.Config(param.woocom_comsumerkey, param.woocom_comsumersecret, param.woocom_dominio)
                            Dim GrabarEncabezado As Boolean = False
                            Dim objOrders As New ExternalClass.Woocommerce.Orders()
                            Dim ListOrders As New List(Of ExternalClass.Woocommerce.Orders)
                            ' `page` is a form-level field shared across passes. Every order
                            ' examined adds 1 to it, whatever its branch, and a call that returns
                            ' no orders resets it to 1. For example, a call returning 3 orders
                            ' moves page from 1 to 4.
                            ListOrders = objOrders.GetOrders(config._consumerKey, config._consumerSecret, config._dominio, page)
                            ' These three objects are reused for every order and line of the pass.
                            ' A property set for one order carries into the next unless it is
                            ' assigned again.
                            Dim Pedido As New ClsPedido(StrCon)
                            Dim objCliente As New Clientes(StrCon)
                            Dim objArticulo As New Articulos(StrCon)
                            If ListOrders.Count > 0 Then
                                For Each order As ExternalClass.Woocommerce.Orders In ListOrders

                                    ' coddoc and idWoocommerce are set first, before
                                    ' LeerPedidoWooCommerce and UltimoDocto run on the same
                                    ' object.
                                    Pedido.coddoc = 2 'pedido

                                    Pedido.idWoocommerce = order.Id
                                    ' An order is written only when LeerPedidoWooCommerce returns
                                    ' False for its id and its status text is exactly "Completed".
                                    ' An id for which the lookup returns True is not written again
                                    ' when the same page is fetched on a later pass.
                                    If Pedido.LeerPedidoWooCommerce() = False And order.Status.ToString = "Completed" Then
                                        'BUSCAR EL ULTIMO NUMERO DE DOCTO
                                        If Pedido.UltimoDocto() Then
                                            Pedido.numdoc = Pedido.numdoc + 1

                                        Else
                                            Pedido.numdoc = 1
                                        End If

                                        ' The creation timestamp has its "T" separator swapped for
                                        ' a space so the implicit conversion to Date can parse a
                                        ' yyyy-MM-ddTHH:mm:ss value as yyyy-MM-dd HH:mm:ss.
                                        Dim fechalista As Date = order.DateCreated.ToString.Replace("T", " ")

                                        ' Entry, end and validity dates all take the order's
                                        ' creation day as dd/MM/yyyy text; the time of day is
                                        ' dropped.
                                        Pedido.fecha_ingreso = Format(fechalista, "dd/MM/yyyy")
                                        Pedido.fechatermino = Format(fechalista, "dd/MM/yyyy")
                                        Pedido.FechaValidez = Format(fechalista, "dd/MM/yyyy")

                                        ' The customer key comes from the order's second meta-data
                                        ' entry (index 1). Looking it up here supplies the
                                        ' vendedor, listaprecio and forma_pago copied onto the
                                        ' header below.
                                        Pedido.cliente = CStr(order.MetaData(1).Value)

                                        objCliente.rutcte = Pedido.cliente
                                        objCliente.Leer(0)
                                        Pedido.cotizacion = ""
                                        Pedido.orden_compra = "0"
                                        Pedido.sucursal = 1
                                        Pedido.contacto = 1
                                        Pedido.dir_despacho = order.Shipping.Address1
                                        Pedido.com_des = order.Shipping.City
                                        Pedido.ciu_des = order.Shipping.City
                                        Pedido.vendedor = objCliente.codven
                                        Pedido.descuentoglo = order.DiscountTotal.ToString.Replace(".", "")
                                        Pedido.poriva = CInt(param.moniva)
                                        Pedido.plazoentrega = ""
                                        Pedido.cod_articulo = ""
                                        Pedido.cantidad = cantidad.ToString.Replace(",", ".")
                                        Pedido.listaprecio = objCliente.codlis
                                        Pedido.precio = CDec(order.Total.ToString)
                                        Pedido.moneda = 0
                                        Pedido.forma_pago = objCliente.codpag
                                        Pedido.cantidad_dias = 0
                                        Pedido.estado = 1
                                        Pedido.comentarios = ""
                                        Pedido.tasa = 1
                                        Pedido.analisis = 0
                                        Pedido.codloc = 1
                                        ' This later assignment overrides the 0 set a few lines
                                        ' above, so the header is written with moneda 1.
                                        Pedido.moneda = 1
                                        Pedido.costo = 1
                                        Pedido.codbod = 1
                                        ' The store total includes IVA, so the net amount is 100 ×
                                        ' total / (moniva + 100). With moniva 19 and a total of
                                        ' 11900, montoneto is 10000.
                                        Dim montoneto As Decimal = (100 * CDec(order.Total.ToString)) / (CDec(param.moniva) + 100)
                                        ' Pedido.precio holds the same order total set above, so
                                        ' with those numbers montoiva comes to 11900 − 10000 =
                                        ' 1900.
                                        Dim montoiva As Decimal = (Pedido.precio - montoneto)
                                        Pedido.mon_iva = montoiva
                                        Pedido.exento = 0
                                        Pedido.mon_exento = 0
                                        Pedido.totimpadi = 0
                                        Pedido.tipoVenta = 0
                                        Pedido.desde_cotizacion = 0
                                        Pedido.idWoocommerce = order.Id
                                        Dim nlinea As Integer = 1
                                        ' Detail lines are attempted only when the header save
                                        ' does not return False. A failed header leaves the order
                                        ' without lines, though page still advances below.
                                        If Pedido.Grabar(True, False, False, True) <> False Then
                                            For Each lin As ExternalClass.Woocommerce.ProductOrders In order.LineItems

                                                Pedido.numlin = CStr(nlinea)
                                                objArticulo.idJumpSeller = lin.Id
                                                If objArticulo.LeerJumpseller(False) = True Then


                                                    Dim preciouniconiva As Decimal = CDec(lin.Price.ToString)
                                                    Pedido.cod_articulo = objArticulo.codbus
                                                    Pedido.cantidad = lin.Quantity
                                                    ' The unit price is also taken as IVA-inclusive and
                                                    ' reduced the same way: with moniva 19, a price of
                                                    ' 1190 gives 1000.
                                                    Dim preciounitsiniva As Decimal = (100 * CDec(lin.Price.ToString)) / (CDec(param.moniva) + 100)
                                                    ' Replacing the comma makes the decimal text use a
                                                    ' dot under a comma-decimal culture, so 1000,5 is
                                                    ' stored as 1000.5.
                                                    Pedido.preunibruto = preciouniconiva.ToString.Replace(",", ".")
                                                    Pedido.precio = preciounitsiniva.ToString.Replace(",", ".")
                                                    Pedido.porcdescuento = 0
                                                    Pedido.descuento = 0
                                                    Pedido.glosa = ""
                                                    Pedido.canalt = 0
                                                    Pedido.porcadicional = 0
                                                    Pedido.codcen = 1
                                                    Pedido.adicional = 0
                                                    Pedido.tip_adicional = 0
                                                    Pedido.nomart = objArticulo.nomart
                                                    Pedido.imp_base = 0
                                                    Pedido.imp_variable = 0
                                                    ' A fresh line id is requested for every detail row
                                                    ' and trimmed before the save.
                                                    Pedido.idlinea = NuevoIdLinea()
                                                    Pedido.idlinea = Pedido.idlinea.ToString.Trim
                                                    Pedido.descuentolinealneto = 0
                                                    Pedido.pos_item = 0
                                                    Pedido.fechaentrega = Format(fechalista, "dd/MM/yyyy")
                                                    Pedido.dirdes = order.Shipping.Address1
                                                    If Pedido.Grabar_Detalle() <> False Then
                                                        GrabarEncabezado = True
                                                        nlinea = nlinea + 1
                                                    End If

                                                End If
                                            Next lin
                                        End If
                                        nlinea = 1
                                        page = page + 1
                                    ElseIf order.Status.ToString = "Completed" = False Then
                                        page = page + 1

                                    Else
                                        page = page + 1
                                    End If
                                Next order
                            Else
                                page = 1
                            End If
                            ' Thread.Sleep takes milliseconds and blocks only this worker thread,
                            ' so woocom_delay sets the pause between store polls without freezing
                            ' the form.
                            System.Threading.Thread.Sleep(param.woocom_delay)
                            ' The loop stops only when this worker has a cancellation
                            ' pending, or when an exception is caught below.
                            If BackgroundWorker5_WooCommerce.CancellationPending Then
                                Exit While
                            End If
                        Catch ex As Exception
                            ' Any failure during a pass is logged and ends the loop for good.
                            ' Nothing restarts the worker from here.
                            Dim ParamLog As String = "al importar pedidos WooCommerce " & ex.Message
                            Dim Detalles As String = Name + " " + ex.StackTrace.ToString
                            ' The error is written with the form's Name and the stack trace, and
                            ' the While is then left.
                            Log(dirdellog, String.Format("ERROR – ‘{0}’", ParamLog), Detalles, False, MessageBoxIcon.Exclamation, "Alerta", False)
                            Exit While
                        End Try

                    End If
                End If
            End If
        End While
    End Sub

    Private Sub BackgroundWorker5_WooCommerce_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker5_WooCommerce.RunWorkerCompleted

    End Sub
    ''' <summary>
    ''' Opportunities-grid double-clicks go through AbrirOportunidad with the flag True, which
    ''' enables the tab-visibility check and the refresh after closing.
    ''' </summary>
    Private Sub dgvListaOportunidades_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvListaOportunidades.CellDoubleClick
        AbrirOportunidad(e.RowIndex, e.ColumnIndex, True)
    End Sub

    ''' <summary>
    ''' AndAlso binds tighter than OrElse, so the guard reads: header row, header column, or
    ''' (opportunities tab hidden and called from the opportunities grid). The tab check therefore
    ''' never blocks the converted grid.
    ''' </summary>
    Private Sub AbrirOportunidad(rowindex As Integer, colindex As Integer, oportunidad As Boolean)
        Try
            ' Declares a two-element array (upper bound 1). Only element 0 is filled, with the
            ' row's id, and the array is passed to the new form as its Tag.
            Dim tagprincipal As String() = New String(1) {}
            Dim i As Integer = 0
            If rowindex < 0 OrElse colindex < 0 OrElse SuperTabItemOportunidades.Visible = False AndAlso oportunidad = True Then Exit Sub

            Dim Rowsel As DataGridViewRow
            If oportunidad Then
                Rowsel = dgvListaOportunidades.Rows(rowindex)
            Else
                Rowsel = DgvListaConvertidas.Rows(rowindex)
            End If


            If IsNothing(Rowsel) Then Exit Sub

            tagprincipal(0) = CStr(Rowsel.Cells("id").Value)
            abrirdoc = True
            Dim newdoc As FrmOportunidad
            ' Scans open forms for an FrmOportunidad already showing the same id and shows that
            ' one instead of creating a duplicate. This path returns early and skips the list
            ' refresh at the end.
            For i = 0 To Application.OpenForms.Count - 1
                If Application.OpenForms(i).Name = "FrmOportunidad" Then
                    newdoc = DirectCast(Application.OpenForms(i), FrmOportunidad)
                    If DirectCast(newdoc, FrmOportunidad).TxtId.Text = Rowsel.Cells("id").Value Then
                        newdoc.ShowDialog()
                        Exit Sub
                    End If
                End If
            Next
            newdoc = New FrmOportunidad
            newdoc.Tag = tagprincipal
            newdoc.ShowDialog()
            newdoc.Dispose()
            ' Only the opportunities list is refiltered after the form closes; the converted grid
            ' keeps its current rows.
            If oportunidad Then Filtrar_Oportunidades()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Opens the activity only for a data row with a non-zero id. Filtrar_Actividades runs on every
    ''' double-click, including header clicks.
    ''' </summary>
    Private Sub DgvListaActividades_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaActividades.CellDoubleClick
        Dim frmactividad As New FrmActividad
        Dim ideliminar As Integer
        If e.RowIndex >= 0 Then
            ideliminar = DgvListaActividades.Rows(e.RowIndex).Cells("id").Value
            If ideliminar <> 0 Then
                frmactividad.TxtIdActividad.Text = ideliminar.ToString
                frmactividad.desdeOportunidad = False
                frmactividad.ShowDialog()
            End If
        End If
        Filtrar_Actividades()
    End Sub

    Private Sub DgvListaConvertidas_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaConvertidas.CellDoubleClick
        AbrirOportunidad(e.RowIndex, e.ColumnIndex, False)
    End Sub

    Private Sub ButtonX25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX25.Click
        Dim objBD As New BD(StrCon)
        ' Single quotes in the company Rut are doubled so the value stays one string literal
        ' inside the EXEC text.
        Dim sql As String = String.Format("EXEC sp_venActualizarEstadosVenDte '{0}'", Replace(My.DTE.Estructuras.Empresa.mdlEmpresa.Rut, "'", "''"))
        objBD.EjecutaQuery(sql)
        ' The boletas list is refiltered only when its grid Tag is not Nothing.
        If Not IsNothing(DgvListaBoletas.Tag) Then
            Filtrar_Boletas()
        End If

    End Sub

    Private Sub CargaDocumentosFacturasPagadas()
        Dim q As String = " SELECT [codsii]  ,upper([Desdocsii]) as Desdocsii FROM [venDocumentosSii] WHERE marcaventas = 1 "
        q += " UNION ALL "
        q += " SELECT 0 as [codsii]  ,'TODOS' AS [Desdocsii]   order by codsii"
        Try
            Using cn As New SqlConnection(StrCon)
                cn.Open()
                ' Fill runs on the already-open connection and leaves it open; the Using block
                ' closes it even when binding fails.
                Dim da As New SqlDataAdapter(q, cn)
                Dim dt As New DataTable("documentos")
                da.Fill(dt)
                With cmbDocFacturasPagadas
                    .DataSource = dt
                    .DisplayMember = "Desdocsii"
                    .ValueMember = "codsii"
                End With
                cmbDocFacturasPagadas.SelectedValue = 0
            End Using
        Catch ex As Exception
            Dim Param As String = "al cargar combo" & ex.Message
            Dim Detalles As String = Name + " " + ex.StackTrace.ToString
            ' Load failures are logged, not rethrown, so the combo keeps its previous contents.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", Param), Detalles, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub
    Private Sub CargaCondicionPagoFacturasPagadas()
        ' In VB, appending to a Nothing string treats it as empty, so q starts with the first
        ' SELECT. UNION here also drops exact duplicate rows, unlike the UNION ALL used for
        ' document types.
        Dim q As String : q += " SELECT [codpag]  ,[nompag] FROM [venCondicionPago] "
        q += " UNION"
        q += " SELECT 0 as [codpag]  ,'TODOS' AS [nompag] order by codpag"
        Try
            Using cn As New SqlConnection(StrCon)
                cn.Open()
                Dim da As New SqlDataAdapter(q, cn)
                Dim dt As New DataTable("condicionpago")
                da.Fill(dt)
                With cmbCodPagFacturasPagadas
                    .DataSource = dt
                    .DisplayMember = "nompag"
                    .ValueMember = "codpag"
                End With
                cmbCodPagFacturasPagadas.SelectedValue = 0
            End Using
        Catch ex As Exception
            Dim Param As String = "al cargar combo" & ex.Message
            Dim Detalles As String = Name + " " + ex.StackTrace.ToString
            Log(dirdellog, String.Format("ERROR – ‘{0}’", Param), Detalles, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub

End Class
