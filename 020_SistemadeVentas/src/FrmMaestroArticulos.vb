' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmMaestroArticulos
    Public Sub ConsultaFam()
    End Sub

    Public Sub ConsultaSub()
    End Sub

    Public Sub Consulta(ByVal codbus As String, ByVal nuevo As Boolean)
    End Sub

    Public Sub CArgaImagen()
    End Sub
End Class
