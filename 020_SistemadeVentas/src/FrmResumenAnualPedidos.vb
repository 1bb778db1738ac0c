''' <summary>Yearly order summary: the orders' amount of each month of a year, in total and per seller (report VenResumenAnualPedidos).</summary>
Public Class FrmResumenAnualPedidos

    Private Sub FrmResumenAnualPedidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtPeriodo.Text = Today.Year.ToString
        FrmInformePedidos.CargaFiltros(Nothing, Nothing, CmbVendedor)
    End Sub

    Private Sub BtnInforme_Click(sender As Object, e As EventArgs) Handles BtnInforme.Click
        Informe()
    End Sub

    Public Function Informe() As Stimulsoft.Report.StiReport
        Dim vendedor = CInt(CmbVendedor.SelectedValue)
        Dim report = FrmMenuPrincipal.CargarInforme("VenResumenAnualPedidos")
        If report Is Nothing Then Return Nothing
        ' The report's two sources call the sales' sp_venVentasAcumuladas; its last argument, @pedidos 1, has it sum the orders.
        For Each fuente As Stimulsoft.Report.Dictionary.StiSqlSource In report.Dictionary.DataSources.Cast(Of Object).Where(Function(d) d.Name.StartsWith("sp_venVentasAcumuladas"))
            AddHandler fuente.Connecting, Sub() fuente.SqlCommand &= ", 1"
        Next
        report("periodo") = CInt(Val(TxtPeriodo.Text))
        report("cliente") = CInt(Val(TxtCliente.Text))
        report("vendedorIni") = vendedor
        report("vendedorFin") = vendedor
        FrmMenuPrincipal.MostrarInforme(report, "Resumen Anual de Pedidos")
        Return report
    End Function
End Class
