' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmPromociones
    Public nuevo As Boolean = True

    Public Sub CargaComboTipos(ByVal tipo As Integer)
    End Sub

    Public Sub CargaExterna(ByVal tipo As Integer)
    End Sub
End Class
