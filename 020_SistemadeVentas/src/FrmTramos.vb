''' <summary>
''' Sales by commission brackets: the order amount brackets (venTramos, kept through ClsComisiones)
''' and the commission of each order of a period and seller, printed by report 028
''' VenComisionesVendedor.
''' </summary>
Public Class FrmTramos

    Private Sub FrmTramos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        DtpHasta.Value = Today
        CargarTramos()
    End Sub

    Private Sub CargarTramos()
        Dim tramos As New DataTable
        Using cn As New SqlClient.SqlConnection(StrCon)
            Call New SqlClient.SqlDataAdapter("SELECT idtramos, tipotramo, valortramoini, valortramofin, comision FROM venTramos ORDER BY valortramoini", cn).Fill(tramos)
        End Using
        DgvTramos.DataSource = tramos
        DgvTramos.Columns("idtramos").Visible = False
        DgvTramos.Columns("tipotramo").HeaderText = "Tramo"
        DgvTramos.Columns("valortramoini").HeaderText = "Desde $"
        DgvTramos.Columns("valortramofin").HeaderText = "Hasta $"
        DgvTramos.Columns("comision").HeaderText = "Comisión %"
    End Sub

    ''' <summary>New rows of the grid are inserted, changed ones updated.</summary>
    Private Sub BtnGrabar_Click(sender As Object, e As EventArgs) Handles BtnGrabar.Click
        Try
            DgvTramos.EndEdit()
            For Each fila As DataRow In CType(DgvTramos.DataSource, DataTable).Rows
                If fila.RowState <> DataRowState.Added AndAlso fila.RowState <> DataRowState.Modified Then Continue For
                Dim tramo As New ClsComisiones(StrCon)
                tramo.idtramos = If(IsDBNull(fila("idtramos")), 0, fila("idtramos"))
                tramo.tipotramo = fila("tipotramo").ToString
                tramo.valortramoini = fila("valortramoini")
                tramo.valortramofin = fila("valortramofin")
                tramo.comision = fila("comision")
                tramo.fecing = Now
                tramo.fecmod = Now
                If tramo.idtramos = 0 Then tramo.GrabarTramos() Else tramo.ActualizarTramos()
            Next
            CargarTramos()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    Private Sub TxtVendedor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVendedor.KeyDown
        FrmMenuPrincipal.BuscarVendedor(TxtVendedor, e)
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        ImprimirComisiones(CInt(Val(TxtVendedor.Text)), DtpDesde.Value.Date, DtpHasta.Value.Date, 0, Text)
    End Sub

    ''' <summary>
    ''' Works out the commission of each order (cotNotaPedido coddoc 2) of vendedor and documento (0 =
    ''' all) between desde and hasta into venComisionesPaso under this PC's name, and prints them with
    ''' report 028: the bracket of the order's net amount, its commission % times the factor of the
    ''' bracket of the order's discount % (venTramosFact.factor1, 1 when none) as factcom, and net
    ''' times factcom as totcom.
    ''' </summary>
    Public Shared Sub ImprimirComisiones(ByVal vendedor As Integer, ByVal desde As Date, ByVal hasta As Date, ByVal documento As Long, ByVal titulo As String)
        Try
            Dim idpc = My.Computer.Name
            Dim pedidos As New DataTable
            Using cn As New SqlClient.SqlConnection(StrCon)
                cn.Open()
                Dim borrar As New SqlClient.SqlCommand("DELETE FROM venComisionesPaso WHERE idpc = @idpc", cn)
                borrar.Parameters.AddWithValue("@idpc", idpc)
                borrar.ExecuteNonQuery()
                Dim cmd As New SqlClient.SqlCommand("SELECT c.numdoc, c.vendedor, c.fecha_ingreso, c.nomcte, c.neto, c.descuento, c.pordescuento, t.tipotramo, t.comision, " &
                    "ISNULL((SELECT TOP 1 f.factor1 FROM venTramosFact f INNER JOIN venTramosPorc p ON p.idtramosporc = f.idtramosporc " &
                    "WHERE f.idtramos = t.idtramos AND c.pordescuento BETWEEN p.porcini AND p.porcfin), 1) AS factor " &
                    "FROM cotNotaPedido c INNER JOIN venTramos t ON c.neto BETWEEN t.valortramoini AND t.valortramofin " &
                    "WHERE c.coddoc = 2 AND CONVERT(date, c.fecha_ingreso) BETWEEN @desde AND @hasta " &
                    "AND (@vendedor = 0 OR c.vendedor = @vendedor) AND (@documento = 0 OR c.numdoc = @documento)", cn)
                cmd.Parameters.AddWithValue("@desde", desde)
                cmd.Parameters.AddWithValue("@hasta", hasta)
                cmd.Parameters.AddWithValue("@vendedor", vendedor)
                cmd.Parameters.AddWithValue("@documento", documento)
                Call New SqlClient.SqlDataAdapter(cmd).Fill(pedidos)
            End Using
            For Each pedido As DataRow In pedidos.Rows
                Dim comision As New ClsComisiones(StrCon)
                comision.idpc = idpc
                comision.vendedor = pedido("vendedor")
                comision.numdoc = pedido("numdoc")
                comision.fechaingreso = pedido("fecha_ingreso")
                comision.cod_articulo = ""
                comision.nomart = pedido("nomcte").ToString
                comision.cantventas = 1
                comision.totneto = pedido("neto")
                comision.totdescto = pedido("descuento")
                comision.tramo = pedido("tipotramo")
                comision.comision = pedido("comision")
                comision.descto = pedido("pordescuento")
                comision.factcom = pedido("comision") / 100 * pedido("factor")
                comision.totcom = Math.Round(comision.totneto * comision.factcom)
                comision.fecing = Now
                comision.fecmod = Now
                comision.GrabarComisiones()
            Next

            Dim report = FrmMenuPrincipal.CargarInforme("VenComisionesVendedor")
            If report Is Nothing Then Exit Sub
            report("vendedor") = vendedor
            report("FECHAINI") = desde
            report("FECHAFIN") = hasta
            report("hostname") = idpc
            report("documento") = documento.ToString
            FrmMenuPrincipal.MostrarInforme(report, titulo)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

End Class
