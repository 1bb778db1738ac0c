''' <summary>
''' Form whose Load handler is empty, so opening it runs no setup.
''' </summary>
Public Class FrmConteo


    Private Sub FrmConteo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
