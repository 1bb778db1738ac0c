' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmEstacionamientoSalida
    ''' <summary>Takes a plate read by the external plate reader.</summary>
    Public Sub ConsultarPatenteExterna(ByVal patente As String)
        txtPatente.Text = patente
    End Sub
End Class
