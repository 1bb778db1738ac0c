''' <summary>
''' Statistics by seller: report 001 ReportEstadistjicaPorVendedor, the quotes, orders and sales of
''' each seller between two dates, counted and summed, with its chart (with or without labels).
''' </summary>
Public Class FrmEstPorVendedor

    Private Sub FrmEstPorVendedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        DtpHasta.Value = Today
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Try
            Dim report = FrmMenuPrincipal.CargarInforme("ReportEstadistjicaPorVendedor")
            If report Is Nothing Then Exit Sub
            report("FECINI") = DtpDesde.Value.Date
            report("FECFIN") = DtpHasta.Value.Date
            report("MostrarRotulo") = ChkRotulos.Checked
            FrmMenuPrincipal.MostrarInforme(report, Text)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

End Class
