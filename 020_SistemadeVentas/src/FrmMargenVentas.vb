''' <summary>
''' Sales margins: report 032 VenMargenesVenta, the sales document lines between two dates with their
''' sale, cost and margin line by line, or summed by family, subfamily, article, seller or the seller of
''' the voucher (the report's tipo 1 to 6, one page each); the margin percentage is taken over the cost
''' or over the sales (Calculo 0 or 1).
''' </summary>
Public Class FrmMargenVentas

    Private Sub FrmMargenVentas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        DtpHasta.Value = Today
        CmbCalculo.Items.AddRange({"Costo", "Ventas"})
        CmbCalculo.SelectedIndex = 1
        CmbTipo.Items.AddRange({"Detalle", "Familia", "Sub-Familia", "Artículo", "Vendedor", "Vendedor del Vale"})
        CmbTipo.SelectedIndex = 1
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Try
            Dim report = FrmMenuPrincipal.CargarInforme("VenMargenesVenta")
            If report Is Nothing Then Exit Sub
            report("FecIni") = DtpDesde.Value.Date
            report("FecFin") = DtpHasta.Value.Date
            report("Calculo") = CmbCalculo.SelectedIndex
            report("tipo") = CmbTipo.SelectedIndex + 1
            FrmMenuPrincipal.MostrarInforme(report, Text)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

End Class
