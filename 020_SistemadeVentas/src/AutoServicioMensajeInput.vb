''' <summary>
''' Pairs a message text with the view that was showing before, and keeps a reference to that view.
''' </summary>
Public Class AutoServicioMensajeInput
    Public Property VistaAnterior As IAutoServicioVista
    Public Property Mensaje As String

    Public Sub New(vistaAnterior As IAutoServicioVista, mensaje As String)
        Me.VistaAnterior = vistaAnterior
        Me.Mensaje = mensaje
    End Sub
End Class
