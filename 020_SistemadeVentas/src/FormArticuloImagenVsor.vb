''' <summary>
''' Full-size viewer of an article's images: shows listimagenes(idactual) with its description, and steps to the
''' previous or next image. The images come from FormImagenesArticulo.AbrirVisor, each tagged with its slot's
''' data (idarchivo, idorden, name, descripcion).
''' </summary>
Public Class FormArticuloImagenVsor
    Public codigoarticulo As String
    Public listimagenes As New List(Of Image)
    Public dtfiles As DataTable
    Public idactual As Integer

    Private Sub FormArticuloImagenVsor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Muestra()
    End Sub

    Private Sub Muestra()
        If idactual < 0 OrElse idactual >= listimagenes.Count Then Exit Sub
        PictureBox1.Image = listimagenes(idactual)
        Dim datos = TryCast(PictureBox1.Image.Tag, Dictionary(Of String, String))
        LblDescripcion.Text = If(datos Is Nothing, "", datos("descripcion"))
        LblPosicion.Text = (idactual + 1) & " de " & listimagenes.Count
        BtnAnterior.Enabled = idactual > 0
        BtnSiguiente.Enabled = idactual < listimagenes.Count - 1
    End Sub

    Private Sub BtnAnterior_Click(sender As Object, e As EventArgs) Handles BtnAnterior.Click
        idactual -= 1
        Muestra()
    End Sub

    Private Sub BtnSiguiente_Click(sender As Object, e As EventArgs) Handles BtnSiguiente.Click
        idactual += 1
        Muestra()
    End Sub
End Class
