''' <summary>
''' Contract for keeping views in Vistas keyed by integer id, switching to one by id (optionally
''' with typed input), and subscribing, clearing or removing views one at a time or all together.
''' Orquestador's signature matches IAutoServicioVista.NotificarTermino, so it can handle that
''' event.
''' </summary>
Public Interface IAutoServicioOrquestador

    Property Vistas As Dictionary(Of Integer, IAutoServicioVista)
    Function SeleccionarVista(idVista As Integer) As Task
    Function SeleccionarVista(Of T)(idVista As Integer, datosEntrada As T) As Task

    Function SubscribirVista(vista As IAutoServicioVista) As Task
    Function LimpiarTodasVistas() As Task
    Function LimpiarVista(vista As IAutoServicioVista) As Task
    Function RemoverTodasVistas() As Task
    Function RemoverVista(vista As IAutoServicioVista) As Task

    Sub Orquestador(sender As IAutoServicioVista)

End Interface
