''' <summary>
''' Declares the splash form; this class defines no members or behavior.
''' </summary>
Public Class FrmSplash

End Class
