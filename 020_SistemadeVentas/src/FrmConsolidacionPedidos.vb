''' <summary>
''' Consolidation and dispatch of pending orders: the lines of the pending orders of a period with what is
''' left to pick and what is picked; "Consolidar" saves the picked quantities (ClsPicking), "Despachar"
''' answers the picked quantities with a guide whose type and number come from FrmNumeroDoctoDespacho
''' (ClsPedido.Graba_Referencia), marks the picking dispatched and updates each order's state.
''' </summary>
Public Class FrmConsolidacionPedidos
    Private dtLineas As DataTable

    Private Sub FrmConsolidacionPedidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        DtpHasta.Value = Today
        Cargar()
    End Sub

    Private Sub BtnBuscar_Click(sender As Object, e As EventArgs) Handles BtnBuscar.Click
        Cargar()
    End Sub

    ''' <summary>Lists the lines of the pending orders (ClsPedido.Lista_Pedidos, estado 3) with their balances.</summary>
    Public Sub Cargar()
        Dim pedido As New ClsPedido(StrCon)
        Dim picking As New ClsPicking(StrCon)
        Dim filtro As New Dictionary(Of String, String) From {
            {"CodDoc", "2"}, {"FecIni", DtpDesde.Value.ToString("yyyyMMdd")}, {"FecFin", DtpHasta.Value.ToString("yyyyMMdd")},
            {"Rut", "0"}, {"Estado", "3"}, {"Fecha_Validez", ""}, {"analisis", "0"}, {"unineg", "0"}, {"codloc", "0"},
            {"tipoVenta", "-1"}, {"login", "*"}, {"Vendedor", "0"}, {"numPedido", "0"}, {"numOrdenCompra", ""}}
        dtLineas = New DataTable
        For Each col In {"numdoc", "nomcte", "cod_articulo", "nomart", "idlinea"}
            dtLineas.Columns.Add(col, GetType(String))
        Next
        For Each col In {"cantidad", "saldo", "picking", "consolidar"}
            dtLineas.Columns.Add(col, GetType(Decimal))
        Next
        For Each np As DataRow In pedido.Lista_Pedidos(filtro).Tables(0).Rows
            Using cn As New SqlClient.SqlConnection(StrCon)
                Dim cmd As New SqlClient.SqlCommand("exec sp_CotNotaPedido_Sel 2, @numdoc, 0, 0, 0, '', 0", cn)
                cmd.Parameters.AddWithValue("@numdoc", np("numdoc"))
                Dim lineas As New DataTable
                Call New SqlClient.SqlDataAdapter(cmd).Fill(lineas)
                For Each l As DataRow In lineas.Rows
                    If IsDBNull(l("idlinea")) Then Continue For
                    pedido.cantidadDetalle = 0
                    pedido.LeerCantidadLineaDetalle(l("idlinea").ToString)
                    picking.idlinea = l("idlinea").ToString
                    picking.cantidad = 0
                    picking.cantidadPicking()
                    dtLineas.Rows.Add(np("numdoc").ToString, np("nomcte").ToString, l("cod_articulo"), l("nomart"), l("idlinea"),
                                      l("cantidad"), pedido.cantidadDetalle, picking.cantidad, 0D)
                Next
            End Using
        Next
        DgvLineas.DataSource = dtLineas
        For Each col As DataGridViewColumn In DgvLineas.Columns
            col.ReadOnly = col.Name <> "consolidar"
        Next
        DgvLineas.Columns("idlinea").Visible = False
        DgvLineas.Columns("numdoc").HeaderText = "N° Pedido"
        DgvLineas.Columns("nomcte").HeaderText = "Cliente"
        DgvLineas.Columns("cod_articulo").HeaderText = "Código"
        DgvLineas.Columns("nomart").HeaderText = "Descripción"
        DgvLineas.Columns("cantidad").HeaderText = "Cantidad"
        DgvLineas.Columns("saldo").HeaderText = "Por Consolidar"
        DgvLineas.Columns("picking").HeaderText = "Consolidado"
        DgvLineas.Columns("consolidar").HeaderText = "Consolidar"
    End Sub

    Private Sub BtnConsolidar_Click(sender As Object, e As EventArgs) Handles BtnConsolidar.Click
        DgvLineas.EndEdit()
        If Consolidar() = 0 Then Alerta_Msgbox("Indique las cantidades a consolidar", "Consolidación de Pedidos")
        Cargar()
    End Sub

    ''' <summary>Saves the quantities to consolidate of each line (no more than its balance) under one picking number.</summary>
    Public Function Consolidar() As Integer
        Dim picking As New ClsPicking(StrCon)
        picking.idPicking = "0"
        picking.ultimoPicking()
        picking.idPicking = (Val(picking.idPicking) + 1).ToString
        Dim lineas As Integer = 0
        For Each fila As DataRow In dtLineas.Rows
            Dim cantidad = CDec(fila("consolidar"))
            If cantidad <= 0 OrElse cantidad > CDec(fila("saldo")) Then Continue For
            picking.idlinea = fila("idlinea")
            picking.codbus = fila("cod_articulo")
            picking.cantidad = cantidad
            picking.fecha = Today
            If picking.guardarPicking() Then lineas += 1
        Next
        Return lineas
    End Function

    Private Sub BtnDespachar_Click(sender As Object, e As EventArgs) Handles BtnDespachar.Click
        If Not dtLineas.Rows.Cast(Of DataRow).Any(Function(r) CDec(r("picking")) > 0) Then
            Alerta_Msgbox("No hay líneas consolidadas para despachar", "Consolidación de Pedidos")
            Return
        End If
        folio = ""
        Dim numero As New FrmNumeroDoctoDespacho With {.Tag = "GUIA DE DESPACHO"}
        numero.ShowDialog(Me)
        If folio = "" Then Return
        Despachar(codigodoc, folio)
        Cargar()
    End Sub

    ''' <summary>
    ''' Answers what is consolidated of each line with the guide tipo/numero (cotReferencias), marks that
    ''' picking dispatched and updates the state of each order touched; returns the lines dispatched.
    ''' </summary>
    Public Function Despachar(ByVal tipo As String, ByVal numero As String) As Integer
        Dim pedido As New ClsPedido(StrCon)
        Dim picking As New ClsPicking(StrCon)
        Dim pedidos As New List(Of String)
        Dim lineas As Integer = 0
        For Each fila As DataRow In dtLineas.Rows
            If CDec(fila("picking")) <= 0 Then Continue For
            pedido.numdoc = fila("numdoc")
            pedido.cod_articulo = fila("cod_articulo")
            pedido.tip_ref = tipo
            pedido.num_ref = numero
            pedido.cantidad_des = CDec(fila("picking")).ToString(Globalization.CultureInfo.InvariantCulture)
            pedido.fechaentrega = Today.ToString("yyyyMMdd")
            pedido.dirdes = ""
            If Not pedido.Graba_Referencia() Then Continue For
            picking.idlinea = fila("idlinea")
            picking.ActualizaEstadoPicking()
            If Not pedidos.Contains(fila("numdoc")) Then pedidos.Add(fila("numdoc"))
            lineas += 1
        Next
        For Each np In pedidos
            pedido.ActualizaEstadoNP(CLng(np))
        Next
        Return lineas
    End Function
End Class
