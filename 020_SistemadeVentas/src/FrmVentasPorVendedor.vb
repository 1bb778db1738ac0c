''' <summary>
''' Sales by seller between two dates for a range of sellers, one family/subfamily or all: report
''' 049 VenVentasPorVendedorArticulos (by article), 050 VenVentasPorVendedorSubFamilia (by
''' subfamily) or 048 VenVentasPorVendedorArticulosDetalle (each document line, of the first seller).
''' </summary>
Public Class FrmVentasPorVendedor

    Private Sub FrmVentasPorVendedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        DtpHasta.Value = Today
        CmbTipo.Items.AddRange({"Resumen por artículo", "Resumen por sub-familia", "Detalle por documento"})
        CmbTipo.SelectedIndex = 0
    End Sub

    Private Sub TxtVendedor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVendedorIni.KeyDown, TxtVendedorFin.KeyDown
        FrmMenuPrincipal.BuscarVendedor(sender, e)
    End Sub

    Private Sub TxtFamilia_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtFamilia.KeyDown, TxtSubFamilia.KeyDown
        FrmMenuPrincipal.BuscarSubFamilia(TxtFamilia, TxtSubFamilia, e)
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Try
            Dim archivo = {"VenVentasPorVendedorArticulos", "VenVentasPorVendedorSubFamilia", "VenVentasPorVendedorArticulosDetalle"}(CmbTipo.SelectedIndex)
            Dim report = FrmMenuPrincipal.CargarInforme(archivo)
            If report Is Nothing Then Exit Sub
            report("FECINI") = DtpDesde.Value.Date
            report("FECFIN") = DtpHasta.Value.Date
            report("CODFAM") = TxtFamilia.Text.Trim
            report("CODSUB") = TxtSubFamilia.Text.Trim
            report("INCLUIRCOMISIONESCERO") = If(ChkComisionCero.Checked, 1, 0)
            If CmbTipo.SelectedIndex = 2 Then
                report("Vendedores") = CInt(Val(TxtVendedorIni.Text))
            Else
                report("RUTEMPRESA") = rutempresa
                report("CODVENINI") = CInt(Val(TxtVendedorIni.Text))
                report("CODVENFIN") = CInt(Val(TxtVendedorFin.Text))
            End If
            FrmMenuPrincipal.MostrarInforme(report, Text & " - " & CmbTipo.Text)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

End Class
