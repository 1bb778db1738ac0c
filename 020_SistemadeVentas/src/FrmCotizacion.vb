' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmCotizacion
    Public idOportunidad As Integer
    Public rutOportunidad As String

    Public Sub CalculaTotales(ByVal a As Boolean, ByVal b As Boolean, ByVal c As Boolean)
    End Sub

    Public Sub actualiza_linea(ByVal recalcular As Boolean)
    End Sub
End Class
