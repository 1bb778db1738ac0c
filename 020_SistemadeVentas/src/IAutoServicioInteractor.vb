Public Interface IAutoServicioInteractor(Of I, O)

    ''' <summary>
    ''' The result and its error list come back together as a named tuple.
    ''' </summary>
    Function Procesar(datosEntrada As I) As Task(Of (resultado As O, errores As List(Of String)))

End Interface
