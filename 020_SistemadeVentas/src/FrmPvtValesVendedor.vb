''' <summary>
''' Vouchers by seller: the point-of-sale vouchers of the orders (ClsPedido.Lista_Vales) between two
''' dates, of one seller (empty = all) and state, in a grid that exports to Excel.
''' </summary>
Public Class FrmPvtValesVendedor

    Private Sub FrmPvtValesVendedor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        DtpHasta.Value = Today
        CmbEstado.Items.AddRange({"TODOS", "PENDIENTES", "FACTURADOS"})
        CmbEstado.SelectedIndex = 0
    End Sub

    Private Sub TxtVendedor_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtVendedor.KeyDown
        FrmMenuPrincipal.BuscarVendedor(TxtVendedor, e)
    End Sub

    Private Sub BtnBuscar_Click(sender As Object, e As EventArgs) Handles BtnBuscar.Click
        Try
            Dim filtro As New Dictionary(Of String, String)
            ' TODOS = -1, PENDIENTES = estado 0, FACTURADOS = estado 1.
            filtro("Estado") = CmbEstado.SelectedIndex - 1
            filtro("CodDoc") = 2
            filtro("FecIni") = DtpDesde.Value.ToString("yyyyMMdd")
            filtro("FecFin") = DtpHasta.Value.ToString("yyyyMMdd")
            filtro("Vendedor") = CInt(Val(TxtVendedor.Text))
            filtro("Pago") = ""
            Dim pedido As New ClsPedido(StrCon)
            DgvVales.DataSource = pedido.Lista_Vales(filtro).Tables(0)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    Private Sub BtnExcel_Click(sender As Object, e As EventArgs) Handles BtnExcel.Click
        FrmMenuPrincipal.ExportarGrillaExterna(sender, DgvVales)
    End Sub

End Class
