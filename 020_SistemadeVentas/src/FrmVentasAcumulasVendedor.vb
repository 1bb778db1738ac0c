''' <summary>
''' Accumulated sales by seller: report 043 VenVentasAcumuladas on its page by seller (tipo 2), the
''' net sales of each month of one year up to the month chosen, for a range of seller codes.
''' </summary>
Public Class FrmVentasAcumulasVendedor

    Private Sub FrmVentasAcumulasVendedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IntPeriodo.Value = Today.Year
        For mes = 1 To 12
            CmbMes.Items.Add(StrConv(MonthName(mes), VbStrConv.ProperCase))
        Next
        CmbMes.SelectedIndex = 11
    End Sub

    Private Sub TxtVendedor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVendedorIni.KeyDown, TxtVendedorFin.KeyDown
        FrmMenuPrincipal.BuscarVendedor(sender, e)
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Try
            Dim report = FrmMenuPrincipal.CargarInforme("VenVentasAcumuladas")
            If report Is Nothing Then Exit Sub
            report("tipo") = 2
            report("periodo") = IntPeriodo.Value
            report("mes") = CmbMes.SelectedIndex + 1
            report("vendedorIni") = CInt(Val(TxtVendedorIni.Text))
            report("vendedorFin") = CInt(Val(TxtVendedorFin.Text))
            FrmMenuPrincipal.MostrarInforme(report, Text)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

End Class
