''' <summary>
''' Groups a raw reply text, a print text and a flag, and the empty constructor leaves them Nothing
''' and False.
''' </summary>
Public Class AutoServicioTransbankOutput
    Public Sub New()
    End Sub

    Public Property RespuestaCruda As String
    Public Property RespuestaImpresion As String
    Public Property DatosOk As Boolean
End Class
