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
        Return FrmInformePedidos.MostrarInforme("VenResumenAnualPedidos", "Resumen Anual de Pedidos", New Dictionary(Of String, Object) From {
            {"periodo", CInt(Val(TxtPeriodo.Text))}, {"cliente", CInt(Val(TxtCliente.Text))},
            {"vendedorIni", vendedor}, {"vendedorFin", vendedor}})
    End Function
End Class
