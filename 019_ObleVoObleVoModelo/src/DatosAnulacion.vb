''' <summary>
''' Códigos del pago a anular, leídos de Transaction_Callback (codigo_multicaja, codigo_autorizacion).
''' Vacíos cuando no se encontraron.
''' </summary>
Public Class DatosAnulacion
    Public Property CodeMc As String = ""
    Public Property CodeAuthorization As String = ""
End Class
