''' <summary>
''' A view that hands its result on to the next view.
''' </summary>
Public Interface IAutoServicioVistaPuertoSalida(Of T)

    ReadOnly Property DatosSalida As T

End Interface
