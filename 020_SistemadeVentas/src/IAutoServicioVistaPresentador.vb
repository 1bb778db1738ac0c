Public Interface IAutoServicioVistaPresentador(Of I, O)

    ''' <summary>
    ''' Callers cannot add to errors through IReadOnlyCollection, unlike the interactor's List.
    ''' </summary>
    Function Presentar(puerto As IAutoServicioVistaPuertoSalida(Of I)) As Task(Of (resultado As O, errores As IReadOnlyCollection(Of String)))

End Interface
