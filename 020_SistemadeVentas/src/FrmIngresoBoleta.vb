Imports System.Data.SqlClient

''' <summary>
''' The point-of-sale receipt (NotaVenta False) of the cash desk that config.ini names ([PUNTO VENTA]
''' CAJA_DEFAULT, LOCAL_DEFAULT) with its cashier (pvtCajas): lines by bar code (AgregaLinea) at gross
''' prices or vouchers (PvtVales) by their bar code, client, seller, and the payment (cash with its change in FrmVuelto, card through FrmPtbk).
''' EmitirBoleta saves it through ClsEncabezado / ClsDetalle with its payment in pvtPagos under the open
''' cash session, issues its DTE through FrmDocumentos, prints the ticket on the receipt printer
''' (ClsUtilpvt) and opens the drawer. FrmMenuPrincipal.AbrirDocumentos opens a saved one (Tag: type, code, folio, True).
''' </summary>
Public Class FrmIngresoBoleta
    ''' <summary>True when the window enters a voucher (vale) instead of a receipt.</summary>
    Public NotaVenta As Boolean
    Public idventa As Long
    Private ReadOnly Lineas As New DataTable
    Private ReadOnly losParam As New ParametrosVen(StrCon)
    Private ReadOnly unCliente As New Clientes(StrCon)
    Private sucursal As Integer = 1
    Private caja As Integer = 1
    Private cajero As Integer
    Private tbkOperacion As Long
    Private ReadOnly valesRescatados As New List(Of Long)
    ''' <summary>The parking stay (venEstacionamiento.codEstacionamiento) that a line charges; its receipt number is written back on issue.</summary>
    Private estacionamiento As String = ""
    ''' <summary>The promotion (pvtPromociones: tipo, idpromocion, descripcion, cantidad, porcentaje, monto) each article's lines get; Nothing when none was chosen.</summary>
    Private ReadOnly promociones As New Dictionary(Of String, DataRow)
    ''' <summary>How many promotions applied to each article when its promotion was chosen.</summary>
    Private ReadOnly ofrecidas As New Dictionary(Of String, Integer)
    Private visor As FrmVisorPromociones

    Public Sub New()
        InitializeComponent()
        For Each c In "codbus nomart codfam codsub".Split(" "c)
            Lineas.Columns.Add(c, GetType(String))
        Next
        For Each c In "cantidad preuni descuento pretot costo".Split(" "c)
            Lineas.Columns.Add(c, GetType(Decimal)).DefaultValue = 0D
        Next
        Lineas.Columns.Add("exento", GetType(Integer)).DefaultValue = 0
        DgvDetalle.DataSource = Lineas
    End Sub

    ''' <summary>The grid's titles and hidden columns, set again whenever binding builds its columns anew (as Mono does once the window is shown).</summary>
    Private Sub DgvDetalle_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles DgvDetalle.DataBindingComplete
        For Each c In "codfam codsub exento costo".Split(" "c)
            DgvDetalle.Columns(c).Visible = False
        Next
        Dim titulos = {"codbus", "Código", "nomart", "Descripción", "cantidad", "Cantidad", "preuni", "Precio", "descuento", "Descuento", "pretot", "Total"}
        For i = 0 To titulos.Length - 1 Step 2
            DgvDetalle.Columns(titulos(i)).HeaderText = titulos(i + 1)
        Next
        DgvDetalle.Columns("nomart").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        DgvDetalle.Columns("cantidad").DefaultCellStyle.Format = "0.###"
    End Sub

    ''' <summary>Loads the types, sellers and payment forms, the cash desk and its session; a saved receipt when the Tag names one.</summary>
    Public Sub frmVale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        losParam.Leer()
        LblCaja.Text = "Caja: " & LeerCaja(caja, sucursal, cajero) & "   Cajero: " & cajero
        Llenar(CmbTipoBoleta, "SELECT d.codsii, d.nomdoc, d.coddoc FROM VenDocumentos AS d INNER JOIN venDocumentosSii AS s ON s.codsii = d.codsii " &
               "WHERE d.grudoc = 10 AND s.marcapvt = 1 ORDER BY d.codsii DESC")
        Llenar(CmbVendedor, "SELECT codven, nomven FROM venVendedores WHERE deshabilitado = 0 ORDER BY codven")
        Llenar(CmbFormaPago, "SELECT codpag, nompag, tippag FROM cobFormasPago WHERE activo = 1 ORDER BY codpag")
        TxtRutCliente.Text = "66666666"
        ConsultaCliente()
        Dim datos = TryCast(Tag, String())
        If datos IsNot Nothing AndAlso datos.Length > 2 AndAlso Not String.IsNullOrEmpty(datos(2)) Then LeerBoleta(datos(1), datos(2)) : abrirdoc = False
        Text = If(NotaVenta, "Ingreso de Vales", "Ingreso de Boletas")
    End Sub

    ''' <summary>The client of TxtRutCliente, its name beside it (empty when it is not on file).</summary>
    Public Sub ConsultaCliente()
        unCliente.rutcte = TxtRutCliente.Text.Trim
        TxtNomCliente.Text = If(unCliente.rutcte <> "" AndAlso unCliente.Leer(0), unCliente.nomcte, "")
    End Sub

    Private Sub TxtRutCliente_Validated(sender As Object, e As EventArgs) Handles TxtRutCliente.Validated
        ConsultaCliente()
    End Sub

    ''' <summary>Adds a line for the article; False when it was not added.</summary>
    ''' <remarks>precio 0 takes the article's price with VAT (the receipt's prices are gross); every line but a parking stay's gets its promotion.</remarks>
    Public Function AgregaLinea(ByVal codbus As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal codestacionamiento As String) As Boolean
        Dim articulo As New Articulos(StrCon)
        ' By its search code, bar code or alternative code (sp_invArticulo_Leer mode 1).
        If cantidad <= 0 OrElse Not articulo.LeerBus(codbus) Then Return False
        Dim fila = Lineas.NewRow()
        fila("codbus") = articulo.codbus
        fila("nomart") = articulo.nomart
        fila("codfam") = articulo.codfam
        fila("codsub") = articulo.codsub
        fila("exento") = CInt(Val(articulo.exento))
        fila("cantidad") = cantidad
        fila("costo") = CDec(Val(articulo.costo))
        fila("preuni") = If(precio > 0, precio, Math.Round(CDec(Val(articulo.precio)) * (100 + If(fila("exento") = 1, 0, CDec(Val(losParam.moniva)))) / 100, 0))
        Lineas.Rows.Add(fila)
        If codestacionamiento = "" Then AplicarPromocion(articulo) Else estacionamiento = codestacionamiento
        CalculaTotales()
        Return True
    End Function

    ''' <summary>
    ''' The article's active promotion (pvtPromociones of today; the article, its family or its subfamily in
    ''' pvtPromocionesFiltro, tipofiltro 3, 1, 2) whose quantity the article's lines reach: each of them gets its
    ''' percentage, or its amount a unit, as discount. FrmSeleccionDescuento chooses when more than one applies,
    ''' again only when more apply (a larger quantity); coupons (tipo 1) wait for the client's coupon.
    ''' FrmVisorPromociones shows the discounts.
    ''' </summary>
    Private Sub AplicarPromocion(ByVal articulo As Articulos)
        Dim filas = Lineas.Rows.Cast(Of DataRow)().Where(Function(f) f("codbus").ToString = articulo.codbus).ToList
        Dim datos = FrmDocumentos.Tabla("SELECT DISTINCT p.tipo, p.idpromocion, p.descripcion, p.cantidad, p.porcentaje, p.monto FROM pvtPromociones AS p " &
            "INNER JOIN pvtPromocionesFiltro AS f ON f.tipo = p.tipo AND f.idpromocion = p.idpromocion " &
            "WHERE p.activo = 1 AND p.tipo <> 1 AND p.cantidad <= @cantidad AND p.fecini <= @ahora AND p.fecfin >= @hoy AND ((f.tipofiltro = 3 AND f.codbus = @codbus) " &
            "OR (f.tipofiltro = 1 AND f.codfam = @codfam) OR (f.tipofiltro = 2 AND f.codfam = @codfam AND f.codsub = @codsub)) ORDER BY p.tipo, p.idpromocion",
            New SqlParameter("@cantidad", filas.Sum(Function(f) CDec(f("cantidad")))), New SqlParameter("@ahora", Date.Now), New SqlParameter("@hoy", Date.Today),
            New SqlParameter("@codbus", articulo.codbus), New SqlParameter("@codfam", articulo.codfam), New SqlParameter("@codsub", articulo.codsub))
        If datos.Rows.Count = 0 Then Exit Sub
        If Not ofrecidas.ContainsKey(articulo.codbus) OrElse datos.Rows.Count > ofrecidas(articulo.codbus) Then
            Dim elegida = datos.Rows(0)
            If datos.Rows.Count > 1 Then
                Using seleccion As New FrmSeleccionDescuento With {.datos = datos}
                    elegida = If(seleccion.ShowDialog(Me) = DialogResult.OK, CType(seleccion.DgvDescuento.CurrentRow.DataBoundItem, DataRowView).Row, Nothing)
                End Using
            End If
            promociones(articulo.codbus) = elegida
            ofrecidas(articulo.codbus) = datos.Rows.Count
        End If
        Dim promocion = promociones(articulo.codbus)
        If promocion Is Nothing Then Exit Sub
        Dim bruto = filas.Sum(Function(f) CDec(f("cantidad")) * CDec(f("preuni")))
        Dim total = Math.Min(bruto, Math.Round(If(CDec(promocion("porcentaje")) > 0, bruto * CDec(promocion("porcentaje")) / 100, filas.Sum(Function(f) CDec(f("cantidad"))) * CDec(promocion("monto"))), 0))
        Dim resto = total
        For Each f In filas
            ' The article's discount shared among its lines by their amount; the last one takes what rounding leaves.
            f("descuento") = If(f Is filas.Last OrElse bruto = 0, resto, Math.Round(total * CDec(f("cantidad")) * CDec(f("preuni")) / bruto, 0))
            resto -= CDec(f("descuento"))
        Next
        If visor Is Nothing OrElse visor.IsDisposed Then
            visor = New FrmVisorPromociones
            visor.dgvdetalle.AllowUserToAddRows = False
            visor.Show(Me)
        End If
        visor.dgvdetalle.Rows.Clear()
        For i = 0 To Lineas.Rows.Count - 1
            Dim f = Lineas.Rows(i)
            If CDec(f("descuento")) > 0 Then visor.dgvdetalle.Rows.Add(i + 1, f("codbus"), f("nomart") & " - " & promociones(f("codbus").ToString)("descripcion").ToString, CInt(f("descuento")))
        Next
        Activate()
        TxtCodigo.Focus()
    End Sub

    ''' <summary>The document issued, its lines' promotions end and FrmVisorPromociones closes.</summary>
    Private Sub TerminarPromociones()
        promociones.Clear()
        ofrecidas.Clear()
        If visor IsNot Nothing Then visor.Close()
    End Sub

    ''' <summary>
    ''' A voucher read by its bar code (PvtVales.codigobarras) whose order (cotNotaPedido, coddoc 2) is still
    ''' pending: the order's lines join the receipt at their prices with VAT, and the order is invoiced when
    ''' the receipt is issued. False when the code is no pending voucher.
    ''' </summary>
    Public Function RescatarVale(ByVal codigobarras As String) As Boolean
        Dim np = NumeroVale(codigobarras)
        If np Is Nothing OrElse valesRescatados.Contains(CLng(np)) Then Return False
        ' Its state follows from the references of the documents that invoiced it (a scale's voucher is saved with estado 1).
        Dim pedido As New ClsPedido(StrCon) With {.numdoc = CStr(np)}
        If pedido.ActualizaEstadoNP() <> 0 Then Return False
        AgregaLineasVale(CLng(np))
        valesRescatados.Add(CLng(np))
        Return True
    End Function

    ''' <summary>The order (PvtVales.np, cotNotaPedido coddoc 2) of the voucher with that bar code; Nothing when the code is no voucher.</summary>
    Private Function NumeroVale(ByVal codigobarras As String) As Object
        Dim np = Valor("SELECT v.np FROM PvtVales AS v INNER JOIN cotNotaPedido AS c ON c.coddoc = 2 AND c.numdoc = v.np WHERE v.codigobarras = @codigo",
                       New SqlParameter("@codigo", codigobarras))
        Return If(IsDBNull(np), Nothing, np)
    End Function

    ''' <summary>The lines of the voucher's order (cotNotaPedido coddoc 2) at their prices with VAT.</summary>
    Private Sub AgregaLineasVale(ByVal np As Long)
        For Each linea As DataRow In FrmDocumentos.Tabla("SELECT cod_articulo, cantidad, precio FROM cotNotaPedidoDetalle WHERE coddoc = 2 AND numdoc = @np ORDER BY numlin",
                                           New SqlParameter("@np", np)).Rows
            AgregaLinea(linea("cod_articulo").ToString, CDec(linea("cantidad")), Math.Round(CDec(linea("precio")) * (100 + CDec(Val(losParam.moniva))) / 100, 0), "")
        Next
    End Sub

    ''' <summary>A bar code typed or read, with Enter: a voucher, or one unit of the article.</summary>
    Private Sub TxtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCodigo.KeyDown
        If e.KeyCode <> Keys.Enter OrElse TxtCodigo.Text.Trim = "" Then Exit Sub
        Dim vale = NumeroVale(TxtCodigo.Text.Trim)
        If RescatarVale(TxtCodigo.Text.Trim) Then
            Mensajes("Vale " & TxtCodigo.Text.Trim & " agregado", 0)
        ElseIf vale IsNot Nothing Then
            ' A voucher issued before, or already on this receipt: refused as the kiosk refuses it.
            Mensajes("Error vale N° (" & CStr(vale) & "), " & If(valesRescatados.Contains(CLng(vale)), "ya está en la boleta.", "Ya fue emitido."), 1)
        ElseIf AgregaLinea(TxtCodigo.Text.Trim, 1, 0, "") Then
            Mensajes("(1) Articulos Agregados", 0)
            FocoUltimaLinea()
        Else
            Mensajes("Artículo " & TxtCodigo.Text.Trim & " no existe", 1)
        End If
        TxtCodigo.Clear()
    End Sub

    ''' <summary>The message line: tipo 0 information, otherwise an alert.</summary>
    Public Sub Mensajes(ByVal mensaje As String, ByVal tipo As Integer)
        LblMensaje.ForeColor = If(tipo = 0, Color.DarkGreen, Color.Red)
        LblMensaje.Text = mensaje
    End Sub

    Public Sub FocoUltimaLinea()
        If DgvDetalle.Rows.Count > 0 Then DgvDetalle.CurrentCell = DgvDetalle.Rows(DgvDetalle.Rows.Count - 1).Cells("nomart")
    End Sub

    ''' <summary>Each line's total (less its promotion's discount) and the receipt's; the VAT is included in the prices.</summary>
    Private Sub CalculaTotales()
        For Each fila As DataRow In Lineas.Rows
            fila("pretot") = Math.Round(CDec(fila("cantidad")) * CDec(fila("preuni")) - CDec(fila("descuento")), 0)
        Next
        TxtTotal.Text = Total.ToString("0")
    End Sub

    Private ReadOnly Property Total As Decimal
        Get
            Return Lineas.Rows.Cast(Of DataRow)().Sum(Function(f) CDec(f("pretot")))
        End Get
    End Property

    Private Sub BtnPagar_Click(sender As Object, e As EventArgs) Handles BtnPagar.Click
        Pagar()
    End Sub

    Private Sub FrmIngresoBoleta_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F5 Then Pagar()
    End Sub

    ''' <summary>
    ''' A voucher (NotaVenta) is saved and printed unpaid (EmitirVale). Otherwise pays with the selected form: a card through the Soltarix terminal
    ''' when config.ini names one ([PUNTO VENTA] PUERTOGETNET, Frm_Soltarix), else the Transbank terminal (FrmPtbk, which hands the
    ''' approval back through AgregarTbk), cash with the amount received (the total when empty) and its
    ''' change shown in FrmVuelto; then the receipt is issued.
    ''' </summary>
    Public Sub Pagar()
        If Lineas.Rows.Count = 0 Then
            Mensajes("Debe ingresar artículos antes de pagar", 1)
            Exit Sub
        End If
        If NotaVenta Then
            EmitirVale("")
            Exit Sub
        End If
        Dim respuestaTbk = ""
        Dim ini As New CIniClass With {.Archivo = dirini}
        Dim soltarix = ini.LeeIni("PUNTO VENTA", "PUERTOGETNET", "")
        If TipoPago() = "T" AndAlso soltarix <> "" Then
            ' The cash desk's Soltarix terminal: its sale (function 100), which the dialog stores in PvtGnetTrans.
            Dim venta = New Frm_Soltarix(100, CLng(Total), 0, "", "0", losParam.SendMessage = 1, losParam.PrintOnPos = 1, 0, "", StrCon, soltarix).ReturnResponse()
            If venta.Item1 = "" Then
                Mensajes("Pago con tarjeta no aprobado", 1)
                Exit Sub
            End If
            respuestaTbk = String.Join("|", {venta.Item1, venta.Item2, venta.Item3, venta.Item4})
        ElseIf TipoPago() = "T" Then
            tbkOperacion = 0
            Dim tbk As New FrmPtbk With {.formulariopadre = Me, .comando = FrmPtbk.EnvioReq.Venta, .tipopago = CInt(CmbFormaPago.SelectedValue),
                .parametros = New Dictionary(Of String, String) From {{"Monto", Total.ToString("0")}}}
            tbk.ShowDialog(Me)
            tbk.Dispose()
            If tbkOperacion = 0 Then
                Mensajes("Pago con tarjeta no aprobado", 1)
                Exit Sub
            End If
            respuestaTbk = String.Join("|", tbk.respdatos)
        ElseIf Val(TxtPago.Text) > 0 AndAlso Val(TxtPago.Text) < Total Then
            Mensajes("El monto recibido es menor al total", 1)
            Exit Sub
        End If
        Dim recibido = Math.Max(CDec(Val(TxtPago.Text)), Total)
        Dim folio = ""
        EmitirBoleta(folio, respuestaTbk)
        If folio <> "" AndAlso respuestaTbk = "" Then
            Dim vuelto As New FrmVuelto
            vuelto.Label1.Text = "Vuelto"
            vuelto.Label4.Text = FormatNumber(recibido - CDec(Val(TxtTotal.Tag)), 0)
            vuelto.Show()
        End If
    End Sub

    ''' <summary>
    ''' Saves the lines as a voucher (NotaVenta): an order (cotNotaPedido coddoc 2, origin 2, pending) with the next number
    ''' and its voucher row (ClsPedido.Grabar_vALE; bar code 990, the order in 9 digits and the EAN-13 check digit), and
    ''' prints it with its bar code; the cash desk (RescatarVale) or the self-service kiosk charges it by that code.
    ''' Empty numero when it was not saved.
    ''' </summary>
    Public Sub EmitirVale(ByRef numero As String)
        numero = ""
        CalculaTotales()
        Dim iva = CDec(Val(losParam.moniva))
        Dim exento = Lineas.Rows.Cast(Of DataRow)().Where(Function(f) CInt(f("exento")) = 1).Sum(Function(f) CDec(f("pretot")))
        Dim hoy = Date.Now.ToString("yyyyMMdd")
        Dim pedido As New ClsPedido(StrCon) With {.coddoc = "2"}
        pedido.numdoc = If(pedido.UltimoDocto(), CStr(CLng(Val(pedido.numdoc)) + 1), "1")
        pedido.fecha_ingreso = hoy : pedido.FechaValidez = hoy : pedido.fechatermino = hoy
        pedido.cliente = CStr(Val(TxtRutCliente.Text)) : pedido.sucursal = CStr(sucursal) : pedido.codloc = CStr(sucursal)
        pedido.vendedor = CStr(Val(CmbVendedor.SelectedValue)) : pedido.origen = 2 : pedido.estado = "0"
        pedido.precio = Num(Total) : pedido.mon_iva = Num(Total - exento - Math.Round((Total - exento) * 100 / (100 + iva), 0))
        pedido.mon_exento = Num(exento) : pedido.totimpadi = "0" : pedido.descuentoglo = "0" : pedido.cantidad_dias = "0"
        pedido.poriva = Num(iva) : pedido.utm = "0"
        If Not pedido.Grabar(True, False) Then Exit Sub
        Dim numlin = 0
        For Each fila As DataRow In Lineas.Rows
            numlin += 1
            pedido.numlin = CStr(numlin) : pedido.cod_articulo = fila("codbus").ToString : pedido.nomart = fila("nomart").ToString
            pedido.cantidad = Num(fila("cantidad")) : pedido.preunibruto = Num(fila("preuni"))
            pedido.precio = Num(Math.Round(CDec(fila("preuni")) * 100 / (100 + If(CInt(fila("exento")) = 1, 0, iva)), 4))
            pedido.prelis = pedido.precio : pedido.tipoexento = CInt(fila("exento")) : pedido.imp_base = "0" : pedido.imp_variable = "0"
            pedido.descuento = Num(Math.Round(CDec(fila("descuento")) * 100 / (100 + If(CInt(fila("exento")) = 1, 0, iva)), 4))
            pedido.fechaentrega = hoy : pedido.idlinea = "2-" & pedido.numdoc & "-" & numlin : pedido.codbod = "1"
            pedido.Grabar_Detalle()
        Next
        Dim codigo = "990" & pedido.numdoc.PadLeft(9, "0"c)
        codigo &= FrmRescateVales.ChecksumEAN13(codigo)
        pedido.precio = Num(Total)
        If Not pedido.Grabar_vALE(pedido.numdoc, Date.Now, "0", "", sucursal, codigo) Then Exit Sub
        numero = pedido.numdoc
        Dim t As New Text.StringBuilder
        t.AppendLine("VALE N° " & numero).AppendLine(Date.Now.ToString("dd-MM-yyyy HH:mm"))
        For Each fila As DataRow In Lineas.Rows
            t.AppendLine(fila("nomart").ToString).AppendLine(CDec(fila("cantidad")).ToString("0.##") & " x " & CDec(fila("preuni")).ToString("0") & "  " & CDec(fila("pretot")).ToString("0"))
        Next
        t.AppendLine("TOTAL " & Total.ToString("0"))
        ' The bar code as ESC/POS prints it (GS k, EAN-13), its digits below, and the cut.
        t.Append(ChrW(&H1D) & "k" & ChrW(2) & codigo & ChrW(0)).AppendLine().AppendLine(codigo)
        t.Append(ChrW(&H1D) & "V" & ChrW(1))
        If ClsUtilpvt.PrintRaw(imp_bol_elec, t.ToString) Then pedido.MarcaImpreso()
        TerminarPromociones()
        Lineas.Rows.Clear()
        TxtTotal.Text = "0"
        txtNuminv.Text = numero
        Mensajes("Vale N° " & numero & " emitido", 0)
    End Sub

    ''' <summary>The type (cobFormasPago.tippag) of the selected payment form: E cash, T card.</summary>
    Private Function TipoPago() As String
        Dim fila = TryCast(CmbFormaPago.SelectedItem, DataRowView)
        Return If(fila Is Nothing, "E", fila("tippag").ToString.Trim)
    End Function

    ''' <summary>
    ''' Saves the receipt with the next folio of its type (empty folio when it has no lines or was not
    ''' saved): header and lines, its payment (the Transbank reply respuestaTbk when it was paid by card,
    ''' else the selected form) in the open cash session, its DTE, the ticket and the drawer.
    ''' </summary>
    Public Sub EmitirBoleta(ByRef folio As String, ByVal respuestaTbk As String)
        folio = ""
        If Lineas.Rows.Count = 0 Then
            Mensajes("Debe ingresar artículos antes de emitir", 1)
            Exit Sub
        End If
        CalculaTotales()
        Dim tipo = CType(CmbTipoBoleta.SelectedItem, DataRowView)
        codigodoc = tipo("coddoc").ToString
        grupodoc = "10"
        Dim enc As New ClsEncabezado(StrCon) With {.grudoc = "10", .coddoc = codigodoc}
        enc.UltimoDocto()
        folio = CStr(CLng(Val(enc.numinv)) + 1)
        If losParam.FoliosCaja = 1 Then
            ' Folios handed per cash desk (VenFoliosCaja): the next one of this desk's ranges.
            Dim deCaja = New ClsFoliosOffline().ObtenerFolioOProximoRango(StrCon, sucursal, caja, CInt(tipo("codsii")))
            If deCaja Is Nothing Then folio = "" : Exit Sub
            folio = CStr(deCaja)
        End If
        Dim exento = Lineas.Rows.Cast(Of DataRow)().Where(Function(f) CInt(f("exento")) = 1).Sum(Function(f) CDec(f("pretot")))
        Dim neto = Math.Round((Total - exento) * 100 / (100 + CDec(Val(losParam.moniva))), 0)
        Dim codpag = If(respuestaTbk = "", CStr(CmbFormaPago.SelectedValue), FormaPagoTarjeta())
        Dim hoy = Date.Now
        With enc
            .numinv = folio : .codsii = tipo("codsii").ToString : .numleg = "" : .fecdoc = hoy : .fecven = hoy.ToString("dd-MM-yyyy")
            .rutcte = CStr(Val(TxtRutCliente.Text)) : .codmon = "0" : .monpar = "0" : .codbod = "1" : .boddes = "0" : .codcen = "0"
            .flgimp = "N" : .glosa = "" : .subtotal = CStr(Total) : .descuentos = "0" : .recargos = "0" : .neto = CStr(neto)
            .iva = CStr(Total - exento - neto) : .total = CStr(Total) : .exento = CStr(exento) : .totimpadi = "0" : .codpag = codpag
            .plapag = "0" : .codlis = "1" : .codloc = CStr(sucursal) : .codsuc = .codloc : .codven = CStr(Val(CmbVendedor.SelectedValue))
            .codcon = "0" : .codana = "0" : .motivo = "0" : .coment = "" : .pattra = "" : .ruttra = "0" : .digtra = "" : .nomtra = ""
            .dirdes = "" : .regdes = "" : .ciudes = "" : .comdes = "" : .tipret = "0" : .ivaret = "0" : .seguro = "0"
            .poriva = losParam.moniva : .IndicadorServicio = 0 : .FormaPagoExportacion = 0 : .IdentificadorExportacion = "" : .redondeo = "0"
            .origen = "2" : .utm = "0" : .caja = CStr(caja) : .cajero = CStr(cajero)
            .tipref1 = "" : .docref1 = "" : .fecref1 = "" : .tipref2 = "" : .docref2 = "" : .fecref2 = "" : .tipref3 = "" : .docref3 = ""
            .fecref3 = "" : .tipref4 = "" : .docref4 = "" : .fecref4 = "" : .tipref5 = "" : .docref5 = "" : .fecref5 = ""
        End With
        If Not enc.Grabar(0, True, False) Then
            folio = ""
            Exit Sub
        End If
        Dim numlin = 0
        For Each fila As DataRow In Lineas.Rows
            numlin += 1
            Dim det As New ClsDetalle(StrCon) With {
                .Grudoc = "10", .numinv = folio, .numlin = numlin, .numlinorden = 0, .fecdoc = hoy.ToString("dd-MM-yyyy"), .fecent = "",
                .codfam = fila("codfam").ToString, .codsub = fila("codsub").ToString, .codart = "", .nomart = fila("nomart").ToString,
                .codbus = fila("codbus").ToString, .coduni = "0", .cantidad = Num(fila("cantidad")), .salcan = Num(fila("cantidad")),
                .unialt = "0", .canalt = "0", .preuni = Num(fila("preuni")), .pretot = Num(fila("pretot")), .codbod = "1", .boddes = "0",
                .glolin = "", .costo = Num(fila("costo")), .porcdescuento = "0", .descuento = Num(fila("descuento")), .porcadicional = "0", .adicional = "0", .codcen = "0",
                .codana = "0", .tip_adicional = "0", .codloc = CStr(sucursal), .np = "0", .tipoexento = CInt(fila("exento"))}
            det.Grabar_Detalle()
        Next
        Dim recibido = If(respuestaTbk = "", Math.Max(CDec(Val(TxtPago.Text)), Total), Total)
        Ejecutar("INSERT INTO pvtPagos (tipdoc, numdoc, rut, linea, tipopago, monto, montopago, totalcancelado, vuelto, sucursal, caja, idcierre, tbk, loging, fecing) " &
                 "VALUES (@tipdoc, @numdoc, @rut, 1, @tipopago, @monto, @montopago, @monto, @vuelto, @sucursal, @caja, @idcierre, @tbk, @login, GETDATE())",
                 New SqlParameter("@tipdoc", CInt(enc.codsii)), New SqlParameter("@numdoc", CLng(folio)), New SqlParameter("@rut", CInt(Val(enc.rutcte))),
                 New SqlParameter("@tipopago", CInt(codpag)), New SqlParameter("@monto", Total), New SqlParameter("@montopago", recibido),
                 New SqlParameter("@vuelto", recibido - Total), New SqlParameter("@sucursal", sucursal), New SqlParameter("@caja", caja),
                 New SqlParameter("@idcierre", SesionCaja(caja, sucursal, cajero)), New SqlParameter("@tbk", respuestaTbk), New SqlParameter("@login", login_id))
        ' The receipt invoices each voucher's order: a reference per line (cotReferencias), from which the order's
        ' state follows (1 once every line is covered).
        For Each np In valesRescatados
            Dim pedido As New ClsPedido(StrCon) With {.numdoc = CStr(np), .tip_ref = enc.codsii, .num_ref = folio, .fechaentrega = hoy.ToString("yyyyMMdd"), .dirdes = ""}
            For Each linea As DataRow In FrmDocumentos.Tabla("SELECT cod_articulo, cantidad FROM cotNotaPedidoDetalle WHERE coddoc = 2 AND numdoc = @np",
                                                             New SqlParameter("@np", np)).Rows
                pedido.cod_articulo = linea("cod_articulo").ToString
                pedido.cantidad_des = Num(linea("cantidad"))
                pedido.Graba_Referencia()
            Next
            pedido.ActualizaEstadoNP()
        Next
        valesRescatados.Clear()
        ' The promotions the receipt used, with their discount (pvtDetallePromociones).
        For Each usada In Lineas.Rows.Cast(Of DataRow)().Where(Function(f) CDec(f("descuento")) > 0).GroupBy(Function(f) promociones(f("codbus").ToString))
            Ejecutar("INSERT INTO pvtDetallePromociones (tipopromocion, idpromocion, tipdoc, numdoc, monto) VALUES (@tipo, @id, @tipdoc, @numdoc, @monto)",
                     New SqlParameter("@tipo", usada.Key("tipo")), New SqlParameter("@id", usada.Key("idpromocion")), New SqlParameter("@tipdoc", CInt(enc.codsii)),
                     New SqlParameter("@numdoc", CLng(folio)), New SqlParameter("@monto", usada.Sum(Function(f) CDec(f("descuento")))))
        Next
        TerminarPromociones()
        If estacionamiento <> "" Then Ejecutar("UPDATE venEstacionamiento SET numBoleta = @folio WHERE codEstacionamiento = @cod",
                                               New SqlParameter("@folio", CLng(folio)), New SqlParameter("@cod", CInt(estacionamiento)))
        estacionamiento = ""
        EmitirDte(enc.codsii, folio)
        Imprimir(enc, recibido, respuestaTbk)
        If respuestaTbk = "" Then AbrirCajonDirecto()
        TxtTotal.Tag = Total
        Lineas.Rows.Clear()
        TxtTotal.Text = "0"
        TxtPago.Clear()
        txtNuminv.Text = folio
        Mensajes(tipo("nomdoc").ToString & " N° " & folio & " emitida", 0)
    End Sub

    ''' <summary>The payment form of card payments (the selected one when it is a card, else the first card form).</summary>
    Private Function FormaPagoTarjeta() As String
        If TipoPago() = "T" Then Return CStr(CmbFormaPago.SelectedValue)
        Return CType(CmbFormaPago.DataSource, DataTable).Select("tippag = 'T'").Select(Function(f) f("codpag").ToString).DefaultIfEmpty("0").First
    End Function

    ''' <summary>The cash desk of this machine (config.ini [PUNTO VENTA] CAJA_DEFAULT, LOCAL_DEFAULT), its cashier (pvtCajas) and its name.</summary>
    Friend Shared Function LeerCaja(ByRef caja As Integer, ByRef sucursal As Integer, ByRef cajero As Integer) As String
        Dim ini As New CIniClass With {.Archivo = dirini}
        caja = CInt(Val(ini.LeeIni("PUNTO VENTA", "CAJA_DEFAULT", "1")))
        sucursal = Math.Max(1, CInt(Val(ini.LeeIni("PUNTO VENTA", "LOCAL_DEFAULT", "1"))))
        Dim cajas As New ClsVendedores(StrCon)
        cajas.leercajasucursal(sucursal, caja, cajero)
        Return cajas.descripcioncaja
    End Function

    ''' <summary>
    ''' The open session of the cash desk (pvtMovCajaEnc tipo 1, its own correlativocierre); with abrir one
    ''' is opened, with no amount, when there is none; else 0.
    ''' </summary>
    Friend Shared Function SesionCaja(ByVal caja As Integer, ByVal sucursal As Integer, ByVal cajero As Integer, Optional ByVal abrir As Boolean = True) As Long
        Dim abierta = "SELECT MAX(correlativo) FROM pvtMovCajaEnc WHERE tipo = 1 AND estado = 0 AND caja = @caja AND sucursal = @sucursal"
        Dim id = Valor(abierta, New SqlParameter("@caja", caja), New SqlParameter("@sucursal", sucursal))
        If (IsDBNull(id) OrElse id Is Nothing) AndAlso abrir Then
            Ejecutar("INSERT INTO pvtMovCajaEnc (tipo, caja, sucursal, cajero, fechainicio, monto, estado, login_id) VALUES (1, @caja, @sucursal, @cajero, GETDATE(), 0, 0, @login)",
                     New SqlParameter("@caja", caja), New SqlParameter("@sucursal", sucursal), New SqlParameter("@cajero", cajero), New SqlParameter("@login", login_id))
            Ejecutar("UPDATE pvtMovCajaEnc SET correlativocierre = correlativo WHERE tipo = 1 AND correlativocierre IS NULL")
            id = Valor(abierta, New SqlParameter("@caja", caja), New SqlParameter("@sucursal", sucursal))
        End If
        Return If(IsDBNull(id) OrElse id Is Nothing, 0L, CLng(id))
    End Function

    ''' <summary>The electronic document of the receipt, through FrmDocumentos' DTE path, as FrmMenuPrincipal.GeneraDte's bulk issue drives it.</summary>
    Private Sub EmitirDte(ByVal codsii As String, ByVal folio As String)
        Dim documentos As New FrmDocumentos With {.Opacity = 0, .Tag = New String() {"1", Nothing, Nothing, Nothing, Nothing, Nothing}, .visiblefrom = False}
        Try
            documentos.Show()
            documentos.Hide()
            documentos.DteMasivo(codsii, folio)
        Catch ex As Exception
            Elog("Error al emitir DTE de boleta " & folio & ": " & ex.Message)
        Finally
            documentos.Dispose()
        End Try
    End Sub

    ''' <summary>The ticket on the receipt printer ([DEFAULT] IMPRESORA_BOL_ELECT); the card voucher follows when there is one.</summary>
    Private Sub Imprimir(ByVal enc As ClsEncabezado, ByVal recibido As Decimal, ByVal respuestaTbk As String)
        Dim empresa As New Registro(StrCon)
        empresa.Leer()
        Dim t As New Text.StringBuilder
        t.AppendLine(empresa.empresa).AppendLine("RUT " & empresa.rutemp & "-" & empresa.digemp)
        t.AppendLine(CmbTipoBoleta.Text & " N° " & enc.numinv).AppendLine(enc.fecdoc.ToString("dd-MM-yyyy HH:mm"))
        For Each fila As DataRow In Lineas.Rows
            t.AppendLine(fila("nomart").ToString).AppendLine(CDec(fila("cantidad")).ToString("0.##") & " x " & CDec(fila("preuni")).ToString("0") & "  " & CDec(fila("pretot")).ToString("0"))
            If CDec(fila("descuento")) > 0 Then t.AppendLine("DESCUENTO -" & CDec(fila("descuento")).ToString("0"))
        Next
        t.AppendLine("TOTAL " & enc.total).AppendLine("IVA INCLUIDO " & enc.iva)
        t.AppendLine(If(respuestaTbk = "", CmbFormaPago.Text, "TARJETA") & " " & recibido.ToString("0"))
        If respuestaTbk = "" Then
            t.AppendLine("VUELTO " & (recibido - CDec(enc.total)).ToString("0"))
        Else
            ' The self-service terminal's voucher (field 15 of the reply the kiosks hand as it came, from its code 0210), in
            ' lines of 40; the POS Integrado's reply (FrmPtbk, after the payment type) has none: that terminal prints its own.
            Dim campos = respuestaTbk.Split("|"c)
            Dim voucher = If(campos(0) = "0210" AndAlso campos.Length > 15, campos(15), "")
            For i = 0 To voucher.Length - 1 Step 40
                t.AppendLine(Mid(voucher, i + 1, 40).TrimEnd)
            Next
        End If
        t.Append(ChrW(&H1D) & "V" & ChrW(1))
        If ClsUtilpvt.PrintRaw(imp_bol_elec, t.ToString) Then enc.MarcaImpreso()
    End Sub

    ''' <summary>Shows a saved receipt or voucher (FrmMenuPrincipal.AbrirDocumentos abrirBoleta) with its lines; it is not issued again.</summary>
    Private Sub LeerBoleta(ByVal codigo As String, ByVal folio As String)
        txtNuminv.Text = folio
        If NotaVenta Then
            AgregaLineasVale(CLng(Val(folio)))
            BtnPagar.Enabled = False
            Exit Sub
        End If
        CmbTipoBoleta.SelectedValue = CInt(Val(codigo))
        Dim encabezado = FrmDocumentos.Tabla("SELECT rutcte, codven FROM venEncabezado WHERE grudoc = 10 AND codsii = @codsii AND numinv = @numinv",
                      New SqlParameter("@codsii", CInt(Val(codigo))), New SqlParameter("@numinv", CLng(Val(folio))))
        If encabezado.Rows.Count = 0 Then Exit Sub
        TxtRutCliente.Text = encabezado.Rows(0)("rutcte").ToString
        ConsultaCliente()
        CmbVendedor.SelectedValue = CInt(Val(encabezado.Rows(0)("codven").ToString))
        For Each f As DataRow In FrmDocumentos.Tabla("SELECT d.codbus, d.nomart, d.codfam, d.codsub, d.cantidad, d.preuni, d.descuento, d.pretot, d.exento FROM venDetalle AS d " &
                                       "INNER JOIN venEncabezado AS e ON e.grudoc = d.grudoc AND e.coddoc = d.coddoc AND e.numinv = d.numinv " &
                                       "WHERE e.grudoc = 10 AND e.codsii = @codsii AND e.numinv = @numinv ORDER BY d.numlin",
                                       New SqlParameter("@codsii", CInt(Val(codigo))), New SqlParameter("@numinv", CLng(Val(folio)))).Rows
            Lineas.Rows.Add(f.ItemArray.Select(Function(v) If(IsDBNull(v), CObj(0), v)).ToArray)
        Next
        CalculaTotales()
        BtnPagar.Enabled = False
    End Sub

    ''' <summary>The card approval FrmPtbk hands back (the terminal's id, the sale's operation number).</summary>
    Public Sub AgregarTbk(ByVal terminal As String, ByVal operacion As Long)
        tbkOperacion = operacion
        Mensajes("Tarjeta aprobada, operación " & operacion, 0)
    End Sub

    Public Shared Sub Eliminar_Bloqueos()
    End Sub

    ''' <summary>Opens the cash drawer on the receipt printer ([DEFAULT] IMPRESORA_BOL_ELECT).</summary>
    Public Shared Sub AbrirCajonDirecto()
        Dim util As New ClsUtilpvt
        util.OpenCashdrawer(imp_bol_elec)
    End Sub

    ''' <summary>The numeric keypad of the point of sale, as AyuAnulaPrecioManual builds it.</summary>
    Public Shared Function CreateDefaultKeyboard() As DevComponents.DotNetBar.Keyboard.Keyboard
        Return AyuAnulaPrecioManual.CreateDefaultKeyboard()
    End Function

    Private Shared Function Num(ByVal valor As Object) As String
        Return CDec(valor).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Friend Shared Function Valor(ByVal sql As String, ParamArray parametros() As SqlParameter) As Object
        Dim dt = FrmDocumentos.Tabla(sql, parametros)
        Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0)(0))
    End Function

    Friend Shared Sub Ejecutar(ByVal sql As String, ParamArray parametros() As SqlParameter)
        Using cn As New SqlConnection(StrCon)
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            cmd.Parameters.AddRange(parametros)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Friend Shared Sub Llenar(ByVal combo As ComboBox, ByVal sql As String)
        Dim dt = FrmDocumentos.Tabla(sql)
        combo.DisplayMember = dt.Columns(1).ColumnName
        combo.ValueMember = dt.Columns(0).ColumnName
        combo.DataSource = dt
    End Sub
End Class
