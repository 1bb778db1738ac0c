''' <summary>
''' The self-service view shown once the paid voucher is issued; touched, it returns to the main view.
''' </summary>
Public Class paAutoServicioAprobado
    Implements IAutoServicioVista
    Public Property Propiedades As IAutoServicioVistaPropiedades Implements IAutoServicioVista.Propiedades
    Public Event NotificarTermino(vista As IAutoServicioVista) Implements IAutoServicioVista.NotificarTermino

    Public Sub New(apariencia As AutoServicioVistaApariencia)
        InitializeComponent()
        ' Propiedades is built here, before the click handler or Limpiar can use it; the button
        ' takes its colors from the apariencia given.
        Propiedades = New ClsAutoServicioVistaPropiedades(Me, New AutoServicioVistaManifiesto With {.Id = AutoServicioConstantes.EnumIdVista.VISTA_APROBADO, .FlujoAlternativo = False, .Nombre = "VistaAprobado", .TiempoActividad = -1}, apariencia)
        PrixusRoundedButton1.BackColor = apariencia.ButtonBackColor
        PrixusRoundedButton1.TextColor = apariencia.ButtonTextColor
    End Sub

    ''' <summary>
    ''' Estado and PostAccion are set before NotificarTermino is raised, so the handler finds them
    ''' already set when the view reports it has finished.
    ''' </summary>
    Private Sub PrixusRoundedButton1_Click(sender As Object, e As EventArgs) Handles PrixusRoundedButton1.Click
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.TERMINO_SIN_ERRORES
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_VISTA_MENU_PRINCIPAL
        RaiseEvent NotificarTermino(Me)
    End Sub

    ''' <summary>
    ''' Only resets Errores to an empty list; awaiting the completed task lets the method finish at
    ''' once.
    ''' </summary>
    Public Async Function Limpiar() As Threading.Tasks.Task Implements IAutoServicioVista.Limpiar
        Propiedades.Errores = New List(Of String)
        Await Threading.Tasks.Task.CompletedTask
    End Function

    ''' <summary>
    ''' Does nothing and completes immediately.
    ''' </summary>
    Public Async Function ActivarVista() As Threading.Tasks.Task Implements IAutoServicioVista.ActivarVista
        Await Threading.Tasks.Task.CompletedTask
    End Function
End Class
