''' <summary>
''' Discount selection form with a grid and accept and cancel buttons.
''' </summary>
''' <remarks>The cash desk (FrmIngresoBoleta) lists in datos the promotions that apply to a line; ACEPTAR closes with OK on the chosen row.</remarks>
Public Class FrmSeleccionDescuento
    Public datos As DataTable
    Private Sub FrmSeleccionDescuento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DgvDescuento.AllowUserToAddRows = False
        DgvDescuento.ReadOnly = True
        DgvDescuento.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DgvDescuento.DataSource = datos
    End Sub

    Private Sub BtnPagos_Click(sender As Object, e As EventArgs) Handles BtnPagos.Click
        If DgvDescuento.CurrentRow IsNot Nothing Then DialogResult = DialogResult.OK
    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        DialogResult = DialogResult.Cancel
    End Sub
End Class
