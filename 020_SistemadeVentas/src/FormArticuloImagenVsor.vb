' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FormArticuloImagenVsor
    Public codigoarticulo As String
    Public listimagenes As New List(Of Image)
    Public dtfiles As DataTable
    Public idactual As Integer

    Private Sub FormArticuloImagenVsor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If idactual >= 0 AndAlso idactual < listimagenes.Count Then PictureBox1.Image = listimagenes(idactual)
    End Sub
End Class
