''' <summary>
''' Discount selection form with a grid and accept and cancel buttons.
''' </summary>
Public Class FrmSeleccionDescuento
    Public datos As DataTable
    Private Sub FrmSeleccionDescuento_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
