''' <summary>
''' Locations of one article (Tag = its codbus): the locations named in its ubiinv1..6, each read through
''' Bodega.LeerUbicacion.
''' </summary>
Public Class AyuUbicaciones

    Private Sub AyuUbicaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If dgvAyuda.Columns.Count = 0 Then
            dgvAyuda.Columns.Add("codigo", "Código")
            dgvAyuda.Columns.Add("codbod", "Bodega")
            dgvAyuda.Columns.Add("descripcion", "Descripción")
        End If
        dgvAyuda.Rows.Clear()
        Dim art As New Articulos(StrCon)
        art.codbus = CStr(If(Me.Tag, ""))
        If art.codbus = "" OrElse Not art.Leer() Then Exit Sub
        For Each codigo In {art.ubiinv1, art.ubiinv2, art.ubiinv3, art.ubiinv4, art.ubiinv5, art.ubiinv6}
            Dim bodega As New Bodega(StrCon)
            bodega.CodUbicacion = If(codigo, "").Trim
            If bodega.LeerUbicacion() Then dgvAyuda.Rows.Add(bodega.CodUbicacion, bodega.codbod, bodega.UbiDesc)
        Next
    End Sub
End Class
