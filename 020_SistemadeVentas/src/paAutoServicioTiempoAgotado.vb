' Shows a timed-out screen in the self-service flow and ends it in one of two ways: the user
' presses its button, or its own activity time runs out. ActivarVista records the activation
' moment, sets the state to INICIALIZADO and then starts or reuses a background polling task. The
' polling task and the button click both report through NotificarTermino. The timeout path checks
' for INICIALIZADO on the UI thread, so it never fires after the button has been pressed. Limpiar
' resets the state and the errors but leaves the task polling, and disposing the control cancels
' it.
Imports PrixusControles

Public Class paAutoServicioTiempoAgotado
    Implements IAutoServicioVista, IAutoServicioVistaPuertoEntrada(Of IAutoServicioVista), IAutoServicioVistaPuertoSalida(Of IAutoServicioVista)
    ''' <summary>
    ''' There is one token source per view instance. Its token is copied in the constructor and is
    ''' cancelled only when the control is disposed, which is the loop's only exit apart from an
    ''' exception.
    ''' </summary>
    Private _cancellationTokenSource As New Threading.CancellationTokenSource
    Private _cancellationToken As Threading.CancellationToken
    Private Property DatosEntrada As IAutoServicioVista Implements IAutoServicioVistaPuertoEntrada(Of IAutoServicioVista).DatosEntrada
    Public Property Propiedades As IAutoServicioVistaPropiedades Implements IAutoServicioVista.Propiedades
    Public Event NotificarTermino(vista As IAutoServicioVista) Implements IAutoServicioVista.NotificarTermino
    ''' <summary>
    ''' Holds the single background polling task, so repeated activations reuse it while it is
    ''' running instead of stacking new loops.
    ''' </summary>
    Private tiempoAgotadoTask As Threading.Tasks.Task

    Private Sub paAutoServicioTiempoAgotado_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        _cancellationTokenSource.Cancel()
    End Sub

    Private TiempoAgotadoAction As Action = New Action(Sub()
                                                           Try
                                                               ' Views with an activity time of 1000 ms or less
                                                               ' never poll; the constructor sets 10000.
                                                               If Propiedades.VistaManifiesto.TiempoActividad > 1000 Then
                                                                   ' The loop does not end when the view times out. It
                                                                   ' keeps ticking once a second, and a later
                                                                   ' ActivarVista resets MomentoActivacion and the
                                                                   ' state, so the same loop times the new activation.
                                                                   While Not _cancellationToken.IsCancellationRequested
                                                                       System.Threading.Thread.Sleep(1000)
                                                                       Dim estado = Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO
                                                                       ' For example, a view activated at 12:00:00 with
                                                                       ' 10000 ms has a limit of 12:00:10. Because the
                                                                       ' check runs once a second, the notice arrives up to
                                                                       ' about one second after that.
                                                                       Dim tiempoLimite As DateTime = Propiedades.MomentoActivacion.AddMilliseconds(Propiedades.VistaManifiesto.TiempoActividad)
                                                                       Dim tiempoExpirado As Boolean = tiempoLimite < Now
                                                                       If estado AndAlso Propiedades.VistaActiva AndAlso tiempoExpirado Then
                                                                           ' This loop runs on a worker thread, so the state is
                                                                           ' checked again and set, and the event is raised, on
                                                                           ' the UI thread, where its handlers can touch controls.
                                                                           Me.Invoke(New MethodInvoker(Sub()
                                                                                                           ' The state is checked again here because the button
                                                                                                           ' click, which also runs on the UI thread, may have
                                                                                                           ' changed it since the worker read it. This keeps
                                                                                                           ' the timeout from firing after the user has
                                                                                                           ' answered.
                                                                                                           If Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO Then
                                                                                                               Propiedades.Estado = AutoServicioConstantes.EnumEstado.TIEMPO_AGOTADO
                                                                                                               Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_VISTA_MENU_PRINCIPAL
                                                                                                               RaiseEvent NotificarTermino(Me)
                                                                                                           End If
                                                                                                       End Sub))
                                                                       End If
                                                                   End While
                                                               End If
                                                           Catch ex As Exception
                                                               ' Any exception, such as Invoke failing once the
                                                               ' control's handle is gone, ends the loop. Because
                                                               ' it is caught, the task finishes as RanToCompletion
                                                               ' and the next activation starts a new one.
                                                               Propiedades.Errores.Add($"Error con tiempo de expiración. {ex.Message}")
                                                           End Try
                                                       End Sub)

    Public Sub New(apariencia As AutoServicioVistaApariencia)
        InitializeComponent()
        Propiedades = New ClsAutoServicioVistaPropiedades(Me, New AutoServicioVistaManifiesto With {.Id = AutoServicioConstantes.EnumIdVista.VISTA_TIEMPO_AGOTADO, .FlujoAlternativo = True, .Nombre = "VistaTiempoAgotado", .TiempoActividad = 10000}, apariencia)
        _cancellationToken = _cancellationTokenSource.Token
        Propiedades.VistaApariencia = apariencia

        ' The button takes its colors from the given appearance.
        Me.PrixusRoundedButton1.BackColor = apariencia.ButtonBackColor
        Me.PrixusRoundedButton1.TextColor = apariencia.ButtonTextColor
    End Sub
    Private Sub IniciarTareaTiempoAgotado()
        ' A task that has completed or faulted is replaced. A task that is still running is left
        ' alone, and its loop picks up the new activation. A task that was created but never
        ' started is started.
        If (tiempoAgotadoTask Is Nothing OrElse tiempoAgotadoTask.Status = Threading.Tasks.TaskStatus.RanToCompletion) OrElse tiempoAgotadoTask.Status = Threading.Tasks.TaskStatus.Faulted Then
            tiempoAgotadoTask = Threading.Tasks.Task.Factory.StartNew(TiempoAgotadoAction, _cancellationToken)
        ElseIf tiempoAgotadoTask.Status = Threading.Tasks.TaskStatus.Created Then
            tiempoAgotadoTask.Start()
        End If
    End Sub

    Private Sub PrixusRoundedButton1_Click(sender As Object, e As EventArgs) Handles PrixusRoundedButton1.Click
        ' Marks the view as finished without errors so that the flow handles the output port.
        ' Moving the state away from INICIALIZADO also disarms the pending timeout.
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.TERMINO_SIN_ERRORES
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.PROCESAR_PUERTO_SALIDA
        RaiseEvent NotificarTermino(Me)
        ' Lets pending window messages run right after the handlers react.
        Application.DoEvents()
    End Sub

    Private Property DatosSalida As IAutoServicioVista Implements IAutoServicioVistaPuertoSalida(Of IAutoServicioVista).DatosSalida

    Public Async Function Limpiar() As Threading.Tasks.Task Implements IAutoServicioVista.Limpiar
        ' Clearing does not stop the polling task. With the state at NINGUNO, its timeout check
        ' stays false until the next activation.
        Propiedades.Errores = New List(Of String)
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.NINGUNO
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO
        DatosEntrada = Nothing
        Await Threading.Tasks.Task.CompletedTask
    End Function

    Public Async Function ActivarVista() As Threading.Tasks.Task Implements IAutoServicioVista.ActivarVista
        ' The activation moment is set before the state turns INICIALIZADO. In the other order,
        ' the worker could compare against the previous activation's time and time out at once.
        Propiedades.MomentoActivacion = Now
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO
        Me.IniciarTareaTiempoAgotado()
        Await Threading.Tasks.Task.CompletedTask
    End Function
End Class
