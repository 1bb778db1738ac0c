''' <summary>
''' Accumulated sales by year: report 043 VenVentasAcumuladas on its yearly page (tipo 1), one row
''' per year from the one chosen on, with the net sales of each month up to the month chosen.
''' </summary>
Public Class FrmVentasAcumuladasAños

    Private Sub FrmVentasAcumuladasAños_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IntPeriodo.Value = Today.Year - 1
        For mes = 1 To 12
            CmbMes.Items.Add(StrConv(MonthName(mes), VbStrConv.ProperCase))
        Next
        CmbMes.SelectedIndex = 11
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Try
            Dim report = FrmMenuPrincipal.CargarInforme("VenVentasAcumuladas")
            If report Is Nothing Then Exit Sub
            report("tipo") = 1
            report("periodo") = IntPeriodo.Value
            report("mes") = CmbMes.SelectedIndex + 1
            report("vendedorFin") = Integer.MaxValue
            FrmMenuPrincipal.MostrarInforme(report, Text)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

End Class
