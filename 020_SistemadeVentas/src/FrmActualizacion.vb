' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmActualizacion
    ''' <summary>System being updated; 4 is Ventas.</summary>
    Public sistema As Integer
End Class
