' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmCentralizacionPrixus
    ''' <summary>Number of entries passed to accounting; 0 when nothing was passed.</summary>
    Public Function Centralizar(ByVal verificar As Boolean, ByVal origen As String) As Integer
        Return 0
    End Function
End Class
