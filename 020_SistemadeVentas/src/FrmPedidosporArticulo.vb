''' <summary>
''' Quotes (tipo 1, report VenCotizacionesporArticulo) or orders (tipo 2, report VenPedidosporArticulo) by
''' article, in a period, for a client, a seller and a range of article codes.
''' </summary>
Public Class FrmPedidosporArticulo
    ''' <summary>1 when opened from quotes, 2 from orders.</summary>
    Public tipo As Integer

    Private Sub FrmPedidosporArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = If(tipo = 1, "Cotizaciones", "Pedidos") & " por Artículo"
        FrmInformePedidos.CargaFiltros(DtpDesde, DtpHasta, CmbVendedor)
    End Sub

    Private Sub BtnInforme_Click(sender As Object, e As EventArgs) Handles BtnInforme.Click
        Informe()
    End Sub

    Public Function Informe() As Stimulsoft.Report.StiReport
        Dim valores As New Dictionary(Of String, Object) From {
            {"FecIni", DtpDesde.Value.Date}, {"FecFin", DtpHasta.Value.Date}, {"codbusini", TxtArtIni.Text.Trim}, {"codbusfin", TxtArtFin.Text.Trim},
            {"codfam", ""}, {"codsub", ""}, {"codven", CInt(CmbVendedor.SelectedValue)}}
        If tipo = 1 Then
            valores("Cliente") = CInt(Val(TxtCliente.Text))
            valores("tipo") = 1
            Return FrmInformePedidos.MostrarInforme("VenCotizacionesporArticulo", Text, valores)
        End If
        valores("rutcte") = CInt(Val(TxtCliente.Text))
        valores("coddoc") = 2
        valores("tipo") = 2
        Return FrmInformePedidos.MostrarInforme("VenPedidosporArticulo", Text, valores)
    End Function
End Class
