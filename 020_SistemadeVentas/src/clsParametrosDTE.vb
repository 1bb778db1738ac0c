''' <summary>
''' Parameters of the electronic documents (DTE) service; the start-up creates one.
''' </summary>
Public Class clsParametrosDTE
End Class
