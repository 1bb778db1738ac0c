''' <summary>
''' Asynchronously checks an output port's data, returning the error strings it finds as a list.
''' </summary>
Public Interface IAutoServicioVistaPuertoSalidaValidador(Of T)

    Function ValidarDatosSalida(datos As IAutoServicioVistaPuertoSalida(Of T)) As Task(Of List(Of String))

End Interface
