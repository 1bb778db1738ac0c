''' <summary>
''' Sales by commission brackets of one seller, period and order (empty = all): the commissions that
''' FrmTramos works out, printed by report 028 VenComisionesVendedor.
''' </summary>
Public Class FrmTramosFiltro

    Private Sub FrmTramosFiltro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        DtpHasta.Value = Today
    End Sub

    Private Sub TxtVendedor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVendedor.KeyDown
        FrmMenuPrincipal.BuscarVendedor(TxtVendedor, e)
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        FrmTramos.ImprimirComisiones(CInt(Val(TxtVendedor.Text)), DtpDesde.Value.Date, DtpHasta.Value.Date, CLng(Val(TxtDocumento.Text)), Text)
    End Sub

End Class
