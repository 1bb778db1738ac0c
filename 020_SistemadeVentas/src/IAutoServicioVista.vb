''' <summary>
''' Contract for a view that has Propiedades, can be asynchronously cleared or activated, and raises
''' NotificarTermino with a view as sender.
''' </summary>
Public Interface IAutoServicioVista

    Property Propiedades As IAutoServicioVistaPropiedades
    Function Limpiar() As Task
    Function ActivarVista() As Task
    Event NotificarTermino(sender As IAutoServicioVista)

End Interface
