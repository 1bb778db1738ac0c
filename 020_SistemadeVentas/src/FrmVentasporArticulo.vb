''' <summary>
''' Sales by article: report 048 VenVentasPorVendedorArticulosDetalle, each sales document line
''' between two dates of one article, family/subfamily or all, and one seller or all (empty).
''' </summary>
Public Class FrmVentasporArticulo

    Private Sub FrmVentasporArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        DtpHasta.Value = Today
    End Sub

    Private Sub TxtArticulo_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtArticulo.KeyDown
        FrmMenuPrincipal.BuscarArticulo(TxtArticulo, e)
    End Sub

    Private Sub TxtFamilia_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtFamilia.KeyDown, TxtSubFamilia.KeyDown
        FrmMenuPrincipal.BuscarSubFamilia(TxtFamilia, TxtSubFamilia, e)
    End Sub

    Private Sub TxtVendedor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVendedor.KeyDown
        FrmMenuPrincipal.BuscarVendedor(TxtVendedor, e)
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Try
            Dim report = FrmMenuPrincipal.CargarInforme("VenVentasPorVendedorArticulosDetalle")
            If report Is Nothing Then Exit Sub
            report("FECINI") = DtpDesde.Value.Date
            report("FECFIN") = DtpHasta.Value.Date
            report("CODART") = TxtArticulo.Text.Trim
            report("CODFAM") = TxtFamilia.Text.Trim
            report("CODSUB") = TxtSubFamilia.Text.Trim
            report("Vendedores") = CInt(Val(TxtVendedor.Text))
            report("INCLUIRCOMISIONESCERO") = 1
            FrmMenuPrincipal.MostrarInforme(report, Text)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

End Class
