''' <summary>
''' A view that receives data from the view before it.
''' </summary>
Public Interface IAutoServicioVistaPuertoEntrada(Of T)

    Property DatosEntrada As T

End Interface
