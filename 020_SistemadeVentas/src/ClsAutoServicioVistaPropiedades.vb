''' <summary>
''' Holds the runtime state of one self-service view: the wrapped control, its manifest, colors,
''' current state, activation flag and time, pending post-action and error list. The manifest can be
''' set only through the constructor, while every other value stays writable through the interface.
''' The companion classes carry the manifest data, the button and text colors, and the global
''' layout, connection and card-terminal settings.
''' </summary>
Public Class ClsAutoServicioVistaPropiedades
    Implements IAutoServicioVistaPropiedades

    Private _control As Control
    Public Property Estado As AutoServicioConstantes.EnumEstado = AutoServicioConstantes.EnumEstado.NINGUNO Implements IAutoServicioVistaPropiedades.Estado
    Public ReadOnly Property VistaManifiesto As AutoServicioVistaManifiesto Implements IAutoServicioVistaPropiedades.VistaManifiesto
    ''' <summary>
    ''' Starts as an empty list, so callers can add errors without a null check; the setter still
    ''' lets the whole list be replaced.
    ''' </summary>
    Public Property Errores As New List(Of String) Implements IAutoServicioVistaPropiedades.Errores
    Public Property VistaApariencia As AutoServicioVistaApariencia Implements IAutoServicioVistaPropiedades.VistaApariencia
    Public Property VistaActiva As Boolean = False Implements IAutoServicioVistaPropiedades.VistaActiva
    ''' <summary>
    ''' Starts at a fixed early date, so a view whose activation time was never assigned reports
    ''' that value instead of the Date default.
    ''' </summary>
    Public Property MomentoActivacion As Date = New Date(1900, 1, 1) Implements IAutoServicioVistaPropiedades.MomentoActivacion
    Public Property PostAccion As AutoServicioConstantes.EnumPostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO Implements IAutoServicioVistaPropiedades.PostAccion

    Public ReadOnly Property ObtenerControl As Control Implements IAutoServicioVistaPropiedades.ObtenerControl
        Get
            Return _control
        End Get
    End Property

    Public Sub New(control As Control, manifiesto As AutoServicioVistaManifiesto, apariencia As AutoServicioVistaApariencia)
        _control = control
        _VistaManifiesto = manifiesto
        VistaApariencia = apariencia
    End Sub
End Class

Public Class AutoServicioVistaManifiesto
    Public Property Id As AutoServicioConstantes.EnumIdVista
    Public Property Nombre As String
    Public Property FlujoAlternativo As Boolean
    Public Property TiempoActividad As Integer
End Class

Public Class AutoServicioVistaApariencia
    Public Property ButtonBackColor As Color
    Public Property ButtonTextColor As Color
    Public Property TextColor As Color
End Class

''' <summary>
''' Visible only inside this assembly; by default it uses an AliceBlue background, a stretched image
''' at opacity 1 and windowed mode.
''' </summary>
Friend Class AutoServicioConfiguracion
    Public Property LayoutBackColor As Color = Color.AliceBlue
    Public Property LayoutBackgroundImage As Image
    Public Property LayoutBackgroundImageOpacity As Single = 1
    Public Property LayoutBackgroundImageDesing As ImageLayout = ImageLayout.Stretch
    Public Property Apariencia As AutoServicioVistaApariencia
    Public Property FullScreen As Boolean = False

    Public Property CadenaConexioMaestra As String

    'Config Tbk
    Public Property tbkPortName As String
    Public Property tbkIdLocal As String
    Public Property tbkTipo As PosTbkCs.Defaults.Enums.TipoEquipoTbk
    Public Property tbkTimeout As Integer
End Class
