''' <summary>
''' A placeholder loading view for the self-service flow that only builds its properties: a manifest
''' marked as an alternative flow, with an activity time of -1 and a default appearance. Clearing it
''' or activating it completes at once and changes no state.
''' </summary>
Public Class paAutoServicioCargando
    Implements IAutoServicioVista
    Public Property Propiedades As IAutoServicioVistaPropiedades Implements IAutoServicioVista.Propiedades
    Public Event NotificarTermino(vista As IAutoServicioVista) Implements IAutoServicioVista.NotificarTermino

    Public Sub New()
        InitializeComponent()
        Propiedades = New ClsAutoServicioVistaPropiedades(Me, New AutoServicioVistaManifiesto With {.Id = AutoServicioConstantes.EnumIdVista.VISTA_CARGANDO, .FlujoAlternativo = True, .Nombre = "VistaCargando", .TiempoActividad = -1}, New AutoServicioVistaApariencia)
    End Sub

    Public Async Function Limpiar() As Threading.Tasks.Task Implements IAutoServicioVista.Limpiar
        Await Threading.Tasks.Task.CompletedTask
    End Function

    Public Async Function ActivarVista() As Threading.Tasks.Task Implements IAutoServicioVista.ActivarVista
        Await Threading.Tasks.Task.CompletedTask
    End Function
End Class
