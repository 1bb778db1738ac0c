' Placeholder for a form: only the members its callers use. It has no working screen.
Public Class FrmUbicaciones
End Class
