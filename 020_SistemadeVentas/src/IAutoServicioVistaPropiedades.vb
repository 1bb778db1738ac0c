''' <summary>
''' Per-view state: Estado and PostAccion from AutoServicioConstantes, an active flag and its
''' activation time, an error list, an appearance, and a read-only manifest and Control.
''' </summary>
Public Interface IAutoServicioVistaPropiedades

    Property Estado As AutoServicioConstantes.EnumEstado
    ReadOnly Property VistaManifiesto As AutoServicioVistaManifiesto
    Property VistaActiva As Boolean
    Property Errores As List(Of String)
    Property MomentoActivacion As Date
    Property VistaApariencia As AutoServicioVistaApariencia
    ReadOnly Property ObtenerControl As Control
    Property PostAccion As AutoServicioConstantes.EnumPostAccion

End Interface
