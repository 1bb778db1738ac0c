' A self-service view that shows a message and one button, and reports how it ended to its host
' through NotificarTermino. The host sets DatosEntrada, which fills the label, then calls
' ActivarVista. ActivarVista stamps the activation moment, marks the view INICIALIZADO and starts
' a background timeout loop. Either a button press or the loop expiring after TiempoActividad sets
' Estado and PostAccion before raising the event, so the host can read which path ended the view.
' DatosSalida returns the previous view stored in the input. Limpiar resets state for reuse, and
' disposing the control cancels the loop.
Imports System.Threading
Imports System.Threading.Tasks

Public Class paAutoServicioMensaje
    Implements IAutoServicioVista
    Implements IAutoServicioVistaPuertoEntrada(Of AutoServicioMensajeInput)
    Implements IAutoServicioVistaPuertoSalida(Of IAutoServicioVista)
    Private Shadows _Propiedades As IAutoServicioVistaPropiedades

    ''' <summary>
    ''' The token source is cancelled only in the Disposed handler and is never replaced, so the
    ''' timeout loop stops for good once the control is disposed.
    ''' </summary>
    Private _cancellationTokenSource As New CancellationTokenSource()
    Private _cancellationToken As CancellationToken
    Private _DatosEntrada As AutoServicioMensajeInput
#Region "Puerto de Entrada"
    Public Property DatosEntrada As AutoServicioMensajeInput Implements IAutoServicioVistaPuertoEntrada(Of AutoServicioMensajeInput).DatosEntrada
        Get
            Return _DatosEntrada
        End Get
        Set(value As AutoServicioMensajeInput)
            _DatosEntrada = value
            ' A null input or a null Mensaje both leave the label empty instead of throwing.
            If Not IsNothing(value) AndAlso Not IsNothing(value.Mensaje) Then
                lblMensaje.Text = value?.Mensaje
            Else
                lblMensaje.Text = String.Empty
            End If
        End Set
    End Property

#End Region

#Region "Puerto de Salida"
    Public ReadOnly Property DatosSalida As IAutoServicioVista Implements IAutoServicioVistaPuertoSalida(Of IAutoServicioVista).DatosSalida
        Get
            ' Needs DatosEntrada to be set, because after Limpiar it is Nothing and reading
            ' VistaAnterior fails.
            Return DatosEntrada.VistaAnterior
        End Get
    End Property
#End Region

#Region "Eventos"
    Public Event NotificarTermino(sender As IAutoServicioVista) Implements IAutoServicioVista.NotificarTermino
#End Region

    Public Property Propiedades As IAutoServicioVistaPropiedades Implements IAutoServicioVista.Propiedades
        Get
            Return _Propiedades
        End Get
        Set(value As IAutoServicioVistaPropiedades)
            _Propiedades = value
        End Set
    End Property

    Public Sub New(apariencia As AutoServicioVistaApariencia)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.BackColor = Color.Transparent
        ' A TiempoActividad of 15000 ms makes the view time out about fifteen seconds after
        ' ActivarVista.
        Propiedades = New ClsAutoServicioVistaPropiedades(Me, New AutoServicioVistaManifiesto() With {.Id = AutoServicioConstantes.EnumIdVista.VISTA_MENSAJE,
            .FlujoAlternativo = True,
            .Nombre = "VistaMensaje",
            .TiempoActividad = 15000},
            apariencia)
        _cancellationToken = _cancellationTokenSource.Token
        Propiedades.VistaApariencia = apariencia
    End Sub

    Dim tiempoAgotadoTask As Task

    Private Sub paAutoServicioMensaje_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        _cancellationTokenSource.Cancel()
    End Sub

    Private Sub IniciarTareaTiempoAgotado()
        ' A new loop starts only when there is none, or the last one finished or faulted. A
        ' running loop is reused, so repeated activations share one loop.
        If (tiempoAgotadoTask Is Nothing OrElse tiempoAgotadoTask.Status = TaskStatus.RanToCompletion) OrElse
            tiempoAgotadoTask.Status = TaskStatus.Faulted Then
            tiempoAgotadoTask = Task.Factory.StartNew(TiempoAgotadoAction, _cancellationToken)
        ElseIf tiempoAgotadoTask.Status = TaskStatus.Created Then
            tiempoAgotadoTask.Start()
        End If
    End Sub

    Private TiempoAgotadoAction As Action = Sub()
                                                Try
                                                    ' Timeouts of 1000 ms or less disable expiry
                                                    ' entirely. Example: activation at 10:00:00 with
                                                    ' 15000 ms makes condicion2 true after 10:00:15, and
                                                    ' the event fires on the next one-second tick.
                                                    ' Expiry can therefore be detected up to a second
                                                    ' late.
                                                    If Propiedades.VistaManifiesto.TiempoActividad <= 1000 Then Return
                                                    While Not _cancellationToken.IsCancellationRequested
                                                        Thread.Sleep(1000)
                                                        ' After a timeout, Estado is TIEMPO_AGOTADO, so the
                                                        ' loop keeps polling without firing again until
                                                        ' ActivarVista sets INICIALIZADO.
                                                        Dim condicion1 As Boolean = Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO
                                                        Dim condicion2 As Boolean = Propiedades.MomentoActivacion.AddMilliseconds(Propiedades.VistaManifiesto.TiempoActividad) < Now


                                                        If condicion1 AndAlso Propiedades.VistaActiva AndAlso condicion2 Then
                                                            ' This loop runs off the UI thread, so the state check,
                                                            ' the update and the event are marshalled to the
                                                            ' control's thread. The loop waits until the handlers
                                                            ' return.
                                                            Invoke(Sub()
                                                                       ' The conditions are checked again on the UI thread
                                                                       ' because a button click or Limpiar may have changed
                                                                       ' the state after the background check.
                                                                       If Propiedades.Estado <> AutoServicioConstantes.EnumEstado.INICIALIZADO OrElse Not Propiedades.VistaActiva OrElse
                                                                           Propiedades.MomentoActivacion.AddMilliseconds(Propiedades.VistaManifiesto.TiempoActividad) >= Now Then Return
                                                                       Propiedades.Estado = AutoServicioConstantes.EnumEstado.TIEMPO_AGOTADO
                                                                       Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_VISTA_MENU_PRINCIPAL
                                                                       RaiseEvent NotificarTermino(Me)
                                                                   End Sub)
                                                        End If
                                                    End While
                                                Catch ex As Exception
                                                    ' Any exception ends the loop and is recorded in
                                                    ' Errores instead of propagating from the task.
                                                    Propiedades.Errores.Add($"Error con tiempo de expiración. {ex.Message}")
                                                End Try
                                            End Sub


    Private Sub btnPrincipal_Click(sender As Object, e As EventArgs) Handles PeldarexRoundedButton1.Click
        ' The button path asks the host to process the output port, while the timeout path sends
        ' it to the main menu.
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.TERMINO_SIN_ERRORES
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.PROCESAR_PUERTO_SALIDA
        RaiseEvent NotificarTermino(Me)
        Application.DoEvents()
    End Sub

    Async Function Limpiar() As Task Implements IAutoServicioVista.Limpiar
        ' The running loop is not cancelled here. Setting Estado to NINGUNO only keeps it idle
        ' until the next activation.
        Propiedades.Errores = New List(Of String)
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.NINGUNO
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO
        DatosEntrada = Nothing
        Await Task.CompletedTask
    End Function

    Async Function ActivarVista() As Task Implements IAutoServicioVista.ActivarVista
        ' A new MomentoActivacion restarts the countdown, even when the loop from an earlier
        ' activation is still running.
        Propiedades.MomentoActivacion = Now
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO
        IniciarTareaTiempoAgotado()
        Await Task.CompletedTask
    End Function
End Class
