''' <summary>
''' Quote (ClsPedido with coddoc 1): the customer, lines from the article look-ups priced from the
''' chosen price list, the totals, the number from FrmNumeroDoctoCot, save and delete, and the print
''' through report 002 Cotizacion. It opens empty, on the folio of the global folio when abrirdoc is
''' set (the main window's grids), or from an opportunity (idOportunidad, rutOportunidad).
''' </summary>
Public Class FrmCotizacion
    Public idOportunidad As Integer
    Public rutOportunidad As String
    Private Const CODDOC As String = "1"
    Private Cotizacion As ClsPedido
    Private ListaPrecio As ClsListaPrecio
    Private parametroscot As ClsParamCot
    Private dtDetalle As DataTable
    ''' <summary>True when the folio shown is already saved.</summary>
    Private existe As Boolean
    Private Shared ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Private Sub FrmCotizacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cotizacion = New ClsPedido(StrCon)
        ListaPrecio = New ClsListaPrecio(StrCon)
        parametroscot = New ClsParamCot(StrCon)
        parametroscot.Leer()
        Using cn As New SqlClient.SqlConnection(StrCon)
            Dim da As New SqlClient.SqlDataAdapter("SELECT codlis, nomlis FROM venListaEncabezadoRango ORDER BY codlis", cn)
            Dim dt As New DataTable
            da.Fill(dt)
            CmbCodlis.DisplayMember = "nomlis"
            CmbCodlis.ValueMember = "codlis"
            CmbCodlis.DataSource = dt
        End Using
        Nuevo()
        If abrirdoc Then
            abrirdoc = False
            txtNuminv.Text = folio
            LeerCotizacion()
        ElseIf idOportunidad > 0 Then
            ' An opportunity that already has a quote opens it; otherwise a new quote for its customer.
            Dim oportunidad As New ClsOportunidad(StrCon)
            oportunidad.id = idOportunidad
            If oportunidad.LeerCotizacion() AndAlso oportunidad.idCotizacion > 0 Then
                txtNuminv.Text = oportunidad.idCotizacion
                LeerCotizacion()
            ElseIf rutOportunidad <> "" Then
                TxtRut.Text = rutOportunidad
                LeerCliente()
            End If
        End If
    End Sub

    ''' <summary>Clears the form for a new quote.</summary>
    Public Sub Nuevo()
        existe = False
        txtNuminv.Text = ""
        TxtRut.Text = ""
        LblNomcte.Text = ""
        TxtSucursal.Text = "0"
        TxtPlazo.Text = ""
        TxtComentarios.Text = ""
        DtpFecha.Value = Today
        DtpValidez.Value = Today.AddDays(Val(parametroscot.dias_val))
        If CmbCodlis.Items.Count > 0 Then CmbCodlis.SelectedIndex = 0
        dtDetalle = New DataTable
        For Each col In {"codbus", "nomart", "abruni", "glosa"}
            dtDetalle.Columns.Add(col, GetType(String))
        Next
        For Each col In {"cantidad", "precio", "porcdescuento", "descuento", "total", "Exento", "imp_base", "imp_variable",
                         "porcadicional", "tip_impadi", "adicional", "canalt", "codcen", "codana"}
            dtDetalle.Columns.Add(col, GetType(Decimal))
        Next
        DgvDetalle.DataSource = dtDetalle
        For Each col As DataGridViewColumn In DgvDetalle.Columns
            col.Visible = {"codbus", "nomart", "cantidad", "precio", "porcdescuento", "total"}.Contains(col.Name)
            col.ReadOnly = Not {"cantidad", "precio", "porcdescuento"}.Contains(col.Name)
        Next
        DgvDetalle.Columns("codbus").HeaderText = "Código"
        DgvDetalle.Columns("nomart").HeaderText = "Descripción"
        DgvDetalle.Columns("cantidad").HeaderText = "Cantidad"
        DgvDetalle.Columns("precio").HeaderText = "Precio"
        DgvDetalle.Columns("porcdescuento").HeaderText = "% Dcto."
        DgvDetalle.Columns("total").HeaderText = "Total"
        DgvDetalle.Columns("cantidad").DefaultCellStyle.Format = "N2"
        DgvDetalle.Columns("porcdescuento").DefaultCellStyle.Format = "N2"
        DgvDetalle.Columns("precio").DefaultCellStyle.Format = "N0"
        DgvDetalle.Columns("total").DefaultCellStyle.Format = "N0"
        CalculaTotales(False, False, False)
    End Sub

    ''' <summary>Reads the quote of txtNuminv with its lines; False when there is none.</summary>
    Public Function LeerCotizacion() As Boolean
        Dim numero As String = txtNuminv.Text.Trim
        Nuevo()
        txtNuminv.Text = numero
        Cotizacion = New ClsPedido(StrCon)
        Cotizacion.coddoc = CODDOC
        Cotizacion.numdoc = numero
        If Not IsNumeric(numero) OrElse Not Cotizacion.LeerCotizacion() Then Return False
        existe = True
        TxtRut.Text = Cotizacion.cliente
        LeerCliente()
        TxtSucursal.Text = Cotizacion.sucursal
        TxtPlazo.Text = Cotizacion.plazoentrega
        TxtComentarios.Text = Cotizacion.comentarios
        If IsDate(Cotizacion.fecha_ingreso) Then DtpFecha.Value = CDate(Cotizacion.fecha_ingreso)
        If IsDate(Cotizacion.FechaValidez) Then DtpValidez.Value = CDate(Cotizacion.FechaValidez)
        If Val(Cotizacion.listaprecio) > 0 Then CmbCodlis.SelectedValue = CInt(Cotizacion.listaprecio)
        If Cotizacion.idOportunidad > 0 Then idOportunidad = Cotizacion.idOportunidad
        Using cn As New SqlClient.SqlConnection(StrCon)
            Dim da As New SqlClient.SqlDataAdapter("SELECT cod_articulo, nomart, glosa, cantidad, precio, porcdescuento, descuento, tipoexento," &
                                         " porcadicional, tip_adicional, adicional, canalt, codcen, codana, imp_base, imp_variable" &
                                         " FROM cotNotaPedidoDetalle WHERE coddoc = @coddoc AND numdoc = @numdoc ORDER BY numlin", cn)
            da.SelectCommand.Parameters.AddWithValue("@coddoc", CInt(CODDOC))
            da.SelectCommand.Parameters.AddWithValue("@numdoc", CLng(numero))
            Dim lineas As New DataTable
            da.Fill(lineas)
            For Each l As DataRow In lineas.Rows
                Dim fila As DataRow = dtDetalle.NewRow()
                fila("codbus") = l("cod_articulo")
                fila("nomart") = l("nomart")
                fila("glosa") = l("glosa")
                fila("Exento") = l("tipoexento")
                fila("tip_impadi") = l("tip_adicional")
                For Each col In {"cantidad", "precio", "porcdescuento", "descuento", "porcadicional", "adicional", "canalt",
                                 "codcen", "codana", "imp_base", "imp_variable"}
                    fila(col) = l(col)
                Next
                dtDetalle.Rows.Add(fila)
            Next
        End Using
        CalculaTotales(False, False, False)
        Return True
    End Function

    ''' <summary>Shows the name of the customer in TxtRut (the part before a hyphen, without dots).</summary>
    Private Function LeerCliente() As Boolean
        TxtRut.Text = TxtRut.Text.Split("-"c)(0).Replace(".", "").Trim
        LblNomcte.Text = ""
        If Not IsNumeric(TxtRut.Text) Then Return False
        Using cn As New SqlClient.SqlConnection(StrCon)
            Dim cmd As New SqlClient.SqlCommand("SELECT nomcte FROM conCtacte WHERE rutcte = @rutcte", cn)
            cmd.Parameters.AddWithValue("@rutcte", CLng(TxtRut.Text))
            cn.Open()
            Dim nombre = cmd.ExecuteScalar()
            If IsNothing(nombre) OrElse IsDBNull(nombre) Then Return False
            LblNomcte.Text = nombre.ToString.Trim
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Prices the lines that have none from the price list, works out each line's discount and
    ''' total, and the quote's net, exempt, VAT and total. The look-ups call it after adding lines.
    ''' </summary>
    Public Sub CalculaTotales(ByVal a As Boolean, ByVal b As Boolean, ByVal c As Boolean)
        If IsNothing(dtDetalle) Then Return
        Dim neto, exento, adicional As Decimal
        For Each fila As DataRow In dtDetalle.Rows
            If fila.RowState = DataRowState.Deleted Then Continue For
            For Each col As DataColumn In dtDetalle.Columns
                If col.DataType Is GetType(Decimal) AndAlso IsDBNull(fila(col)) AndAlso col.ColumnName <> "precio" Then fila(col) = 0
            Next
            If IsDBNull(fila("precio")) Then fila("precio") = PrecioLista(fila("codbus").ToString)
            Dim bruto As Decimal = fila("cantidad") * fila("precio")
            fila("descuento") = Math.Round(bruto * fila("porcdescuento") / 100, 0)
            fila("total") = bruto - fila("descuento")
            fila("adicional") = Math.Round(fila("total") * fila("porcadicional") / 100, 0)
            If fila("Exento") = 0 Then neto += fila("total") Else exento += fila("total")
            adicional += fila("adicional")
        Next
        Dim iva As Decimal = Math.Round(neto * Val(parametrosIva()) / 100, 0)
        TxtNeto.Text = neto.ToString("N0")
        TxtExento.Text = exento.ToString("N0")
        TxtIva.Text = iva.ToString("N0")
        TxtTotal.Text = (neto + exento + iva + adicional).ToString("N0")
    End Sub

    Private Function parametrosIva() As String
        Return If(existe AndAlso Val(Cotizacion.poriva) > 0, Cotizacion.poriva.Replace(",", "."), "19")
    End Function

    ''' <summary>The article's price in the chosen list (0 when it has none).</summary>
    Private Function PrecioLista(codbus As String) As Decimal
        ListaPrecio.codigo = If(IsNothing(CmbCodlis.SelectedValue), 0, CmbCodlis.SelectedValue)
        ListaPrecio.CodBus = codbus
        ListaPrecio.cantidad = 1
        ListaPrecio.TraerPrecioRango(0, 0)
        Return CDec(Val(ListaPrecio.PreLis.ToString.Replace(",", ".")))
    End Function

    ''' <summary>
    ''' Applies what FrmAdicional_LineaDetalleCot left in adicional_detalle to its line (discount,
    ''' alternative quantity, business unit and analysis) and, when asked, the totals.
    ''' </summary>
    Public Sub actualiza_linea(ByVal recalcular As Boolean)
        Dim fila As DataRow = dtDetalle.Rows(CInt(adicional_detalle.Item("row")))
        For Each col In {"porcdescuento", "descuento", "canalt", "codcen", "codana"}
            If adicional_detalle.ContainsKey(col) Then fila(col) = CDec(Val(adicional_detalle.Item(col).Replace(",", ".")))
        Next
        If recalcular Then CalculaTotales(False, False, False)
    End Sub

    ''' <summary>Adds one line of the article with quantity 1 and its list price.</summary>
    Private Sub AgregaArticulo(codbus As String)
        Using cn As New SqlClient.SqlConnection(StrCon)
            Dim cmd As New SqlClient.SqlCommand("SELECT nomart FROM InvArticulos WHERE codbus = @codbus", cn)
            cmd.Parameters.AddWithValue("@codbus", codbus)
            cn.Open()
            Dim nombre = cmd.ExecuteScalar()
            If IsNothing(nombre) Then Return
            Dim fila As DataRow = dtDetalle.NewRow()
            fila("codbus") = codbus
            fila("nomart") = nombre.ToString.Trim
            fila("cantidad") = 1
            fila("precio") = PrecioLista(codbus)
            dtDetalle.Rows.Add(fila)
        End Using
        CalculaTotales(False, False, False)
    End Sub

    Private Sub BtnArticulo_Click(sender As Object, e As EventArgs) Handles BtnArticulo.Click
        Dim ayuda As New AyuConsultaArticulos
        ayuda.frmorigen = Me
        ayuda.Grillaorigen = DgvDetalle
        codigobus = ""
        ayuda.ShowDialog()
        ' The bulk button hands its lines over through the grid (and a new table); a single pick
        ' through codigobus.
        dtDetalle = CType(DgvDetalle.DataSource, DataTable)
        If Not String.IsNullOrEmpty(codigobus) Then AgregaArticulo(codigobus)
        codigobus = ""
    End Sub

    Private Sub BtnQuitar_Click(sender As Object, e As EventArgs) Handles BtnQuitar.Click
        If IsNothing(DgvDetalle.CurrentRow) Then Return
        dtDetalle.Rows.RemoveAt(DgvDetalle.CurrentRow.Index)
        CalculaTotales(False, False, False)
    End Sub

    Private Sub BtnAdicional_Click(sender As Object, e As EventArgs) Handles BtnAdicional.Click
        If IsNothing(DgvDetalle.CurrentRow) Then Return
        Dim fila As DataRow = dtDetalle.Rows(DgvDetalle.CurrentRow.Index)
        adicional_detalle.Clear()
        adicional_detalle.Item("row") = DgvDetalle.CurrentRow.Index
        For Each col In {"porcdescuento", "descuento", "canalt", "precio", "cantidad", "porcadicional", "adicional",
                         "codana", "codcen", "tip_impadi"}
            adicional_detalle.Item(col) = fila(col).ToString
        Next
        adicional_detalle.Item("max_descuento") = Val(parametroscot.maxdesclin).ToString
        adicional_detalle.Item("moneda") = "0"
        Dim dialogo As New FrmAdicional_LineaDetalleCot
        dialogo.ShowDialog(Me)
    End Sub

    Private Sub BtnGlosa_Click(sender As Object, e As EventArgs) Handles BtnGlosa.Click
        If IsNothing(DgvDetalle.CurrentRow) Then Return
        Dim fila As DataRow = dtDetalle.Rows(DgvDetalle.CurrentRow.Index)
        Dim editor As New FrmEditorLineasDetalle
        editor.largo_glosa_detalle = parametroscot.largoglosadetallecot
        editor.lineas_detalle = parametroscot.lineasglosadetallecot
        editor.Tag = fila("glosa").ToString
        codglosa = fila("nomart").ToString
        editor.ShowDialog(Me)
        fila("glosa") = editor.Tag
    End Sub

    Private Sub DgvDetalle_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgvDetalle.CellEndEdit
        CalculaTotales(False, False, False)
    End Sub

    Private Sub CmbCodlis_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbCodlis.SelectionChangeCommitted
        ' Another list reprices every line.
        For Each fila As DataRow In dtDetalle.Rows
            fila("precio") = PrecioLista(fila("codbus").ToString)
        Next
        CalculaTotales(False, False, False)
    End Sub

    Private Sub BtnCliente_Click(sender As Object, e As EventArgs) Handles BtnCliente.Click
        codigocte = ""
        Dim ayuda As New ayuClientes
        ayuda.ShowDialog()
        If Not String.IsNullOrEmpty(codigocte) Then
            TxtRut.Text = codigocte
            LeerCliente()
        End If
    End Sub

    Private Sub TxtRut_Validated(sender As Object, e As EventArgs) Handles TxtRut.Validated
        LeerCliente()
    End Sub

    Private Sub BtnSucursal_Click(sender As Object, e As EventArgs) Handles BtnSucursal.Click
        codigocte = TxtRut.Text
        codigosuc = ""
        Dim ayuda As New ayuSucursalesCliente
        ayuda.ShowDialog()
        If Not String.IsNullOrEmpty(codigosuc) Then TxtSucursal.Text = codigosuc
    End Sub

    ''' <summary>Enter on the folio opens that quote.</summary>
    Private Sub txtNuminv_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNuminv.KeyDown
        If e.KeyCode = Keys.Enter Then LeerCotizacion()
    End Sub

    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        Nuevo()
    End Sub

    ''' <summary>
    ''' Saves the quote: the customer must exist and there must be lines. A new quote takes its
    ''' number from FrmNumeroDoctoCot (cancel saves nothing).
    ''' </summary>
    Private Sub BtnGrabar_Click(sender As Object, e As EventArgs) Handles BtnGrabar.Click
        If Not LeerCliente() Then
            Alerta_Msgbox("Debe ingresar un cliente", "Cotización")
            TxtRut.Focus()
            Return
        End If
        If dtDetalle.Rows.Count = 0 Then
            Alerta_Msgbox("La cotización no tiene líneas", "Cotización")
            Return
        End If
        CalculaTotales(False, False, False)
        Dim nuevo As Boolean = Not existe
        If nuevo Then
            codigodoc = CODDOC
            folio = ""
            Dim numero As New FrmNumeroDoctoCot
            numero.Tag = "Número de Cotización"
            numero.ShowDialog()
            If folio = "" Then Return
            txtNuminv.Text = folio
        End If

        Dim neto, exento, adicional, descuento As Decimal
        For Each fila As DataRow In dtDetalle.Rows
            If fila("Exento") = 0 Then neto += fila("total") Else exento += fila("total")
            adicional += fila("adicional")
            descuento += fila("descuento")
        Next
        Dim poriva As Decimal = CDec(Val(parametrosIva()))
        Dim iva As Decimal = Math.Round(neto * poriva / 100, 0)

        Cotizacion = New ClsPedido(StrCon)
        Cotizacion.coddoc = CODDOC
        Cotizacion.numdoc = txtNuminv.Text
        Cotizacion.fecha_ingreso = DtpFecha.Value.ToString("yyyyMMdd")
        Cotizacion.FechaValidez = DtpValidez.Value.ToString("yyyyMMdd")
        Cotizacion.cliente = TxtRut.Text
        Cotizacion.sucursal = CInt(Val(TxtSucursal.Text)).ToString
        Cotizacion.plazoentrega = TxtPlazo.Text.Replace("'", "")
        Cotizacion.comentarios = TxtComentarios.Text.Replace("'", "")
        Cotizacion.vendedor = vendedorUsuario.ToString
        Cotizacion.listaprecio = If(IsNothing(CmbCodlis.SelectedValue), "0", CmbCodlis.SelectedValue.ToString)
        ' Grabar formats these four from the current culture; the others go to the SQL as they are.
        Cotizacion.precio = (neto + exento + iva + adicional).ToString()
        Cotizacion.mon_iva = iva.ToString()
        Cotizacion.mon_exento = exento.ToString()
        Cotizacion.totimpadi = adicional.ToString()
        Cotizacion.descuentoglo = descuento.ToString(Inv)
        Cotizacion.poriva = poriva.ToString(Inv)
        Cotizacion.estado = "0"
        Cotizacion.cantidad_dias = "0"
        Cotizacion.codloc = "1"
        Cotizacion.idOportunidad = idOportunidad
        If Not Cotizacion.Grabar(nuevo) Then Return
        Dim linea As Integer = 0
        For Each fila As DataRow In dtDetalle.Rows
            linea += 1
            Cotizacion.numlin = linea.ToString
            Cotizacion.cod_articulo = fila("codbus").ToString
            Cotizacion.nomart = fila("nomart").ToString
            Cotizacion.glosa = fila("glosa").ToString.Replace("'", "")
            Cotizacion.cantidad = CDec(fila("cantidad")).ToString(Inv)
            Cotizacion.precio = CDec(fila("precio")).ToString(Inv)
            Cotizacion.prelis = CDec(fila("precio")).ToString(Inv)
            Cotizacion.porcdescuento = CDec(fila("porcdescuento")).ToString(Inv)
            Cotizacion.descuento = CDec(fila("descuento")).ToString(Inv)
            Cotizacion.canalt = CDec(fila("canalt")).ToString(Inv)
            Cotizacion.porcadicional = CDec(fila("porcadicional")).ToString(Inv)
            Cotizacion.adicional = CDec(fila("adicional")).ToString(Inv)
            Cotizacion.tip_adicional = CInt(fila("tip_impadi")).ToString
            Cotizacion.codcen = CInt(fila("codcen")).ToString
            Cotizacion.codana = CInt(fila("codana")).ToString
            Cotizacion.tipoexento = CInt(fila("Exento"))
            Cotizacion.imp_base = CDec(fila("imp_base")).ToString(Inv)
            Cotizacion.imp_variable = CDec(fila("imp_variable")).ToString(Inv)
            Cotizacion.preunibruto = Math.Round(CDec(fila("precio")) * (1 + poriva / 100), 2).ToString(Inv)
            ' the quote's date as the lines' delivery date, by which Cotizaciones por Artículo lists them
            Cotizacion.fechaentrega = DtpFecha.Value.ToString("yyyyMMdd")
            Cotizacion.Grabar_Detalle()
        Next
        existe = True
    End Sub

    Private Sub BtnEliminar_Click(sender As Object, e As EventArgs) Handles BtnEliminar.Click
        If Not existe Then Return
        If Pregunta_Msgbox("¿Eliminar la cotización " & txtNuminv.Text & "?", "Cotización") <> DialogResult.Yes Then Return
        Cotizacion.tipo_eliminacion = "1"
        Cotizacion.Borrar()
        Nuevo()
    End Sub

    ''' <summary>Prints the saved quote through report 002 (Informes\Cotizacion.dll) in the viewer.</summary>
    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        If Not existe Then
            Alerta_Msgbox("Debe grabar la cotización antes de imprimirla", "Cotización")
            Return
        End If
        Dim rutaInforme = IO.Path.Combine(My.Application.Info.DirectoryPath, "Informes", "Cotizacion.dll")
        If Not IO.File.Exists(rutaInforme) Then
            Alerta_Msgbox("No se encontró el informe Cotizacion en " & IO.Path.GetDirectoryName(rutaInforme), "Cotización")
            Return
        End If
        Dim report = Informe(CLng(txtNuminv.Text))
        Dim visor As New FrmVisorStimulsoft
        visor.StiViewerControl1.Localize()
        visor.Text = report.ReportName
        visor.StiViewerControl1.Zoom = 0.91
        visor.StiViewerControl1.Report = report
        visor.Show()
    End Sub

    ''' <summary>Quote numdoc rendered through report 002, for the viewer and for the main window's bulk PDF of the quotes.</summary>
    Public Shared Function Informe(ByVal numdoc As Long) As Stimulsoft.Report.StiReport
        Dim report = Stimulsoft.Report.StiReport.GetReportFromAssembly(IO.Path.Combine(My.Application.Info.DirectoryPath, "Informes", "Cotizacion.dll"), False)
        report.RegData(New ClsPedido(StrCon).Ds_Plantilla(1, CInt(CODDOC), numdoc))
        report("Coddoc") = CLng(CODDOC)
        report("Numdoc") = numdoc
        report("RutEmpresa") = CInt(rutempresa)
        report.ReportName = "Cotización " & numdoc
        report.RequestParameters = False
        report.Render(False)
        Return report
    End Function
End Class
