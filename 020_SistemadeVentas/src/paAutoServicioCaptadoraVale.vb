' A self-service view that collects a numeric code keystroke by keystroke into
' DatosSalida.CodigoBarra and reports the outcome to its host through NotificarTermino, leaving
' Propiedades.Estado and PostAccion set to say what happened. ActivarVista must be called first:
' it stamps the activation time, sets the state to INICIALIZADO and starts two background loops,
' one that ends the view after TiempoActividad milliseconds and one that keeps giving focus back
' to the text box. Enter finishes successfully, a key outside the two digit ranges finishes with
' an error, and the button cancels back to the main menu. Both loops share one cancellation token,
' cancelled only when the form is disposed, and they reach controls only through Invoke.
Imports System.Threading

Public Class paAutoServicioCaptadoraVale
    Implements IAutoServicioVista, IAutoServicioVistaPuertoSalida(Of AutoServicioCapturadoraValeOutput)

    Private _cancellationTokenSource As New CancellationTokenSource
    ''' <summary>
    ''' Copied from the source in the constructor so both loops poll the same token that the
    ''' Disposed handler cancels.
    ''' </summary>
    Private _cancellationToken As CancellationToken

#Region "IAutoServicioVista"

    Public Event NotificarTermino As IAutoServicioVista.NotificarTerminoEventHandler Implements IAutoServicioVista.NotificarTermino

    Public Property Propiedades As IAutoServicioVistaPropiedades Implements IAutoServicioVista.Propiedades


    Public Sub New(apariencia As AutoServicioVistaApariencia)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        'Propiedades
        Propiedades = New ClsAutoServicioVistaPropiedades(Me,
                                         New AutoServicioVistaManifiesto With {
                                             .Id = AutoServicioConstantes.EnumIdVista.VISTA_CAPTADORA_VALE,
                                             .FlujoAlternativo = False,
                                                                                        .Nombre = "VistaCaptadoraVale",
                                             .TiempoActividad = 15000},
                                        apariencia)
        _cancellationToken = _cancellationTokenSource.Token
        ' Assigns the auto-property's backing field, because DatosSalida is ReadOnly and has no
        ' setter.
        _DatosSalida = New AutoServicioCapturadoraValeOutput(String.Empty)

        'Apariencia
        Propiedades.VistaApariencia = apariencia
        PrixusRoundedButton1.BackColor = apariencia.ButtonBackColor
        PrixusRoundedButton1.TextColor = apariencia.ButtonTextColor
    End Sub

    '' Iniciar proceso en background
    Private Sub IniciarTareaTiempoAgotado()
        ' Starts a fresh task when there is none or the previous one has completed or faulted. A
        ' task that is still running is left alone, so calling ActivarVista again does not start a
        ' second loop.
        If _tiempoAgotadoTask Is Nothing OrElse _tiempoAgotadoTask.Status = TaskStatus.RanToCompletion OrElse _tiempoAgotadoTask.Status = TaskStatus.Faulted Then
            _tiempoAgotadoTask = Task.Factory.StartNew(TiempoAgotadoAction, _cancellationToken)
        ElseIf _tiempoAgotadoTask.Status = TaskStatus.Created Then
            _tiempoAgotadoTask.Start()
        End If
    End Sub

    '' Iniciar proceso en background
    Private Sub IniciarTareaMantenerFoco()
        If _mantenerFocoTask Is Nothing OrElse _mantenerFocoTask.Status = TaskStatus.RanToCompletion OrElse _mantenerFocoTask.Status = TaskStatus.Faulted Then
            _mantenerFocoTask = Task.Factory.StartNew(MantenerFocoAction, _cancellationToken)
        ElseIf _mantenerFocoTask.Status = TaskStatus.Created Then
            _mantenerFocoTask.Start()
        End If
    End Sub


    Private TiempoAgotadoAction As Action = Sub()
                                                Try
                                                    ' With the 15000 set in the constructor, the loop
                                                    ' runs. A value of 1000 or less skips it, so that
                                                    ' view never times out.
                                                    If Propiedades.VistaManifiesto.TiempoActividad > 1000 Then

                                                        While (Not _cancellationToken.IsCancellationRequested)
                                                            System.Threading.Thread.Sleep(1000)
                                                            Dim estadoInicializado As Boolean = Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO
                                                            ' Example: activated at 10:00:00 with 15000 ms gives
                                                            ' a deadline of 10:00:15. With one-second polling,
                                                            ' the timeout fires on the first tick after that, up
                                                            ' to about a second late.
                                                            Dim estadoTiempoAgotado As Boolean = Propiedades.MomentoActivacion.AddMilliseconds(Propiedades.VistaManifiesto.TiempoActividad) < Now()

                                                            If estadoInicializado AndAlso Propiedades.VistaActiva AndAlso estadoTiempoAgotado Then
                                                                ' The loop runs off the UI thread, so the check, the
                                                                ' state change and the event are marshalled to it.
                                                                Me.Invoke(New MethodInvoker(Sub()
                                                                                                ' Re-checked on the UI thread, because between the
                                                                                                ' background check and this point Enter, the cancel
                                                                                                ' button or Limpiar may already have moved the state
                                                                                                ' away from INICIALIZADO. Without the re-check, the
                                                                                                ' view would be finished twice.
                                                                                                If Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO AndAlso Propiedades.VistaActiva AndAlso Propiedades.MomentoActivacion.AddMilliseconds(Propiedades.VistaManifiesto.TiempoActividad) < Now() Then
                                                                                                    Propiedades.Estado = AutoServicioConstantes.EnumEstado.TIEMPO_AGOTADO
                                                                                                    Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_VISTA_TIEMPO_AGOTADO
                                                                                                    RaiseEvent NotificarTermino(Me)
                                                                                                End If
                                                                                            End Sub))
                                                            End If
                                                        End While

                                                    End If
                                                Catch ex As Exception
                                                    ' Any exception, including Invoke failing once the
                                                    ' form is gone, leaves the While loop, so the
                                                    ' timeout watcher stops for good until the next
                                                    ' activation restarts it.
                                                    Propiedades.Errores.Add($"Error con tiempo de expiración. {ex.Message}")
                                                End Try
                                            End Sub

    Private MantenerFocoAction As Action = Sub()
                                               ' Unlike the timeout loop, the Try is inside the
                                               ' loop, so a failed Invoke is logged and the loop
                                               ' keeps running until the token is cancelled. It
                                               ' runs regardless of Estado, even after the view has
                                               ' finished.
                                               While (Not _cancellationToken.IsCancellationRequested)
                                                   Try
                                                       System.Threading.Thread.Sleep(1500)
                                                       Me.Invoke(New MethodInvoker(Sub()
                                                                                       TextBox1.Focus()
                                                                                   End Sub))

                                                   Catch ex As Exception
                                                       Propiedades.Errores.Add($"Mantener foco Action: {ex.Message}")
                                                   End Try
                                               End While

                                           End Sub

#End Region

    Private _tiempoAgotadoTask As Task
    Private _mantenerFocoTask As Task

    Private Sub paAutoServicioCaptadoraVale_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Stops both loops at their next token check, which can be up to the length of one sleep
        ' later.
        _cancellationTokenSource.Cancel()
    End Sub
#Region "Event"

    Private Sub PrixusRoundedButton1_Click(sender As Object, e As EventArgs) Handles PrixusRoundedButton1.Click
        ' Cancelling does not check Estado or VistaActiva, so it works in any state, unlike the
        ' key handler.
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.OPERACION_CANCELADA
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_VISTA_MENU_PRINCIPAL
        RaiseEvent NotificarTermino(Me)
        Application.DoEvents()
    End Sub



    ''' <summary>
    ''' Keys count only while the view is active and INICIALIZADO, so after a finish, a timeout or
    ''' Limpiar, further keystrokes are ignored.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        'Lo primero que tengo que preguntar, que tengan tiempo de estar activa
        If Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO And Propiedades.VistaActiva Then
            'Pregunto si booleano KEYCODE==ENTER
            If (e.KeyCode = Keys.Enter) Then 'Valida si la tecla ENTER fue presionada
                ' Finishes with whatever digits have gathered so far, which may be none if Enter
                ' is the first key.
                Propiedades.Estado = AutoServicioConstantes.EnumEstado.TERMINO_SIN_ERRORES
                Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.PROCESAR_PUERTO_SALIDA
                RaiseEvent NotificarTermino(Me)
            Else
                'Se ejecuta si la tecla ENTER no fue presionada y continua
                If e.KeyData > 47 And e.KeyData < 58 Then
                    ' KeyData 48 to 57 are the top-row digit keys, so 53 appends "5". Because
                    ' KeyData includes modifier bits, a digit pressed with Shift or Ctrl falls
                    ' outside both ranges and takes the error path.
                    DatosSalida.CodigoBarra &= (e.KeyData - 48).ToString()
                ElseIf e.KeyData > 95 And e.KeyData < 106 Then
                    ' KeyData 96 to 105 are the numeric keypad digits, so 101 appends "5".
                    DatosSalida.CodigoBarra &= (e.KeyData - 96).ToString()
                Else
                    ' Any other key ends the whole capture at once rather than being skipped.
                    Propiedades.Errores.Add("Error, solo se admiten valores númericos.")
                    Propiedades.Estado = AutoServicioConstantes.EnumEstado.TERMINO_CON_ERRORES
                    Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_ERRORES
                    RaiseEvent NotificarTermino(Me)
                    Application.DoEvents()
                End If
            End If
        End If
        Application.DoEvents()
    End Sub

#End Region

#Region "IAutoServicioVistaPropiedades"

    ''' <summary>
    ''' Private, so the host reads the captured code only through the IAutoServicioVistaPuertoSalida
    ''' interface.
    ''' </summary>
    Private ReadOnly Property DatosSalida As AutoServicioCapturadoraValeOutput Implements IAutoServicioVistaPuertoSalida(Of AutoServicioCapturadoraValeOutput).DatosSalida

#End Region


#Region "Metodos"

    Public Async Function Limpiar() As Task Implements IAutoServicioVista.Limpiar

        ' A new list replaces the old one, so errors the loops add later go to whichever list is
        ' current.
        Propiedades.Errores = New List(Of String)
        ' NINGUNO makes both the timeout check and the key handler inert, but the background loops
        ' are not stopped.
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.NINGUNO
        DatosSalida.CodigoBarra = String.Empty
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO
        Await Task.CompletedTask

    End Function

    Public Async Function ActivarVista() As Task Implements IAutoServicioVista.ActivarVista
        ' The timeout loop measures TiempoActividad from this stamp, so each activation gets a
        ' full window.
        Propiedades.MomentoActivacion = Now()
        Propiedades.Errores = New List(Of String)
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO
        DatosSalida.CodigoBarra = String.Empty
        ' Both tasks start only after the state is reset, so the timeout loop never sees the
        ' previous run's timestamp together with INICIALIZADO.
        IniciarTareaTiempoAgotado()
        IniciarTareaMantenerFoco()
        Await Task.CompletedTask
    End Function

#End Region
End Class
