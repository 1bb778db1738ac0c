' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmCerrarCaja
    ''' <summary>Correlative of the cash movement picked in the grid.</summary>
    Public correlativogrilla As Long

    Private Sub FrmCerrarCaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Open windows are found again by IdCorrelativo.
        IdCorrelativo.Value = CInt(correlativogrilla)
    End Sub
End Class
