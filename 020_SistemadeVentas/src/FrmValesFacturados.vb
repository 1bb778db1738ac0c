''' <summary>
''' Vouchers invoiced: the vouchers by seller screen (FrmPvtValesVendedor, ClsPedido.Lista_Vales) opened
''' on the invoiced ones.
''' </summary>
Public Class FrmValesFacturados
    Private Sub FrmValesFacturados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbEstado.SelectedIndex = 2
        BtnBuscar.PerformClick()
    End Sub
End Class
