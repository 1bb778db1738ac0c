''' <summary>Pending order balances: what is left to dispatch of each pending order line (report CotDespachosPendientes).</summary>
Public Class FrmInformeNPPendientes

    Private Sub FrmInformeNPPendientes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FrmInformePedidos.CargaFiltros(DtpDesde, DtpHasta, CmbVendedor)
    End Sub

    Private Sub BtnInforme_Click(sender As Object, e As EventArgs) Handles BtnInforme.Click
        Informe()
    End Sub

    Public Function Informe() As Stimulsoft.Report.StiReport
        ' Returns Nothing when the compiled report is missing; an empty or non-numeric client box
        ' becomes Cliente 0 through Val.
        Return FrmInformePedidos.MostrarInforme("CotDespachosPendientes", "Saldo de Pedidos Pendientes", New Dictionary(Of String, Object) From {
            {"FecIni", DtpDesde.Value.Date}, {"FecFin", DtpHasta.Value.Date}, {"Cliente", CInt(Val(TxtCliente.Text))},
            {"Vendedores", CInt(CmbVendedor.SelectedValue)}})
    End Function
End Class
