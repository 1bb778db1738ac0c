' A self-service view that charges DatosEntrada.Amount on a Transbank terminal and reports the
' outcome to its host through NotificarTermino. ActivarVista resets state, starts a background
' timeout watcher and queues ProcesarPago on the UI thread. ProcesarPago runs the sale through
' ProcesarDatosEntrada, then TerminarProceso turns the terminal's state and print field into
' Estado, PostAccion, Errores and DatosSalida. The shared _tbk field holds the terminal for the
' current payment; CancelOperation and TerminarProceso both dispose and clear it, and
' TerminarProceso reads its absence as either a cancellation or a failed creation.
Imports DevComponents.DotNetBar
Imports Newtonsoft.Json
Imports Impresion.Core
Imports System.Threading

Public Class paAutoServicioTransbank
    Implements IAutoServicioVista
    Implements IAutoServicioVistaPuertoEntrada(Of AutoServicioTransbankInput)
    Implements IAutoServicioVistaPuertoSalida(Of AutoServicioTransbankOutput)

    ''' <summary>
    ''' Cancelled in the Disposed handler; its token is copied into _cancellationToken in the
    ''' constructor and ends the watcher loop.
    ''' </summary>
    Private ReadOnly _cancellationTokenSource As New CancellationTokenSource
    Private ReadOnly _cancellationToken As CancellationToken

    ReadOnly _tbkPortName As String
    ReadOnly _tbkIdLocal As String
    ReadOnly _tbkTipo As PosTbkCs.Defaults.Enums.TipoEquipoTbk
    ReadOnly _tbkTimeout As Integer

    ''' <summary>
    ''' Terminal for the payment in progress; Nothing before ProcesarDatosEntrada creates it and
    ''' again after TryKillOperationTbk.
    ''' </summary>
    Private _tbk As AutoServicioTbk

    Public Property DatosEntrada As AutoServicioTransbankInput Implements IAutoServicioVistaPuertoEntrada(Of AutoServicioTransbankInput).DatosEntrada

    Public Property Propiedades As IAutoServicioVistaPropiedades Implements IAutoServicioVista.Propiedades

    Public ReadOnly Property DatosSalida As AutoServicioTransbankOutput Implements IAutoServicioVistaPuertoSalida(Of AutoServicioTransbankOutput).DatosSalida

    Public Event NotificarTermino As IAutoServicioVista.NotificarTerminoEventHandler Implements IAutoServicioVista.NotificarTermino

    ''' <summary>
    ''' Kept so IniciarTareaTiempoAgotado does not start a second watcher while one is still
    ''' running.
    ''' </summary>
    Dim _tiempoAgotadoTask As Task

    Private Sub paAutoServicioTransbank_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        _cancellationTokenSource.Cancel()
    End Sub

    ''' <summary>
    ''' The watcher runs only when TiempoActividad exceeds 5000 ms. Every second it checks for state
    ''' INICIALIZADO or PROCESANDO, an active view, and activation time plus TiempoActividad already
    ''' past; it then shows the cancel button through Invoke. With the constructor's 300000 ms and
    ''' activation at 10:00:00, the button appears at the first check after 10:05:00. The loop keeps
    ''' running until disposal cancels the token, and any exception ends it with a message in
    ''' Errores.
    ''' </summary>
    Dim TiempoAgotadoAction As Action = Sub()
                                            Try
                                                If Propiedades.VistaManifiesto.TiempoActividad > 5000 Then
                                                    Do While Not _cancellationToken.IsCancellationRequested
                                                        Thread.Sleep(1000)
                                                        Dim verificarEstadoSegunTiempoLimite = (Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO Or Propiedades.Estado = AutoServicioConstantes.EnumEstado.PROCESANDO)
                                                        Dim verificarSegunTiempoLimite = Date.Compare(Propiedades.MomentoActivacion.AddMilliseconds(Propiedades.VistaManifiesto.TiempoActividad), Now) < 0
                                                        If verificarEstadoSegunTiempoLimite AndAlso Propiedades.VistaActiva _
                                                        AndAlso verificarSegunTiempoLimite Then Me.Invoke(Sub()
                                                                                                              PrixusRoundedButton1.Visible = True
                                                                                                          End Sub)
                                                    Loop
                                                End If
                                            Catch ex As Exception
                                                Propiedades.Errores.Add($"Error con tiempo de expiración. {ex.Message}")
                                            End Try
                                        End Sub
    ''' <summary>
    ''' The manifest's TiempoActividad of 300000 ms (five minutes) is the limit the watcher measures
    ''' from MomentoActivacion.
    ''' </summary>
    Sub New(ByVal apariencia As AutoServicioVistaApariencia,
            ByVal tbkPortName As String, ByVal tbkIdLocal As String,
            ByVal tbkTipo As PosTbkCs.Defaults.Enums.TipoEquipoTbk, ByVal tbkTimeout As Integer)

        InitializeComponent()

        Propiedades = New ClsAutoServicioVistaPropiedades(Me,
                                                           New AutoServicioVistaManifiesto With {.Id = AutoServicioConstantes.EnumIdVista.VISTA_TRANSBANK,
                                                                                                 .FlujoAlternativo = False,
                                                                                                 .Nombre = "VistaTransbank",
                                                                                                 .TiempoActividad = 300000},
                                                           apariencia)
        _cancellationToken = _cancellationTokenSource.Token
        _tbkPortName = tbkPortName
        _tbkIdLocal = tbkIdLocal
        _tbkTipo = tbkTipo
        _tbkTimeout = tbkTimeout

        Propiedades.VistaApariencia = apariencia

        ' Add any initialization after the InitializeComponent() call.
        DatosEntrada = New AutoServicioTransbankInput(0D)
        _DatosSalida = New AutoServicioTransbankOutput()

    End Sub
    ''' <summary>
    ''' _tbk is disposed and cleared before state changes, so when the pending sale returns,
    ''' TerminarProceso finds no terminal and a state other than PROCESANDO and returns without
    ''' raising NotificarTermino a second time.
    ''' </summary>
    Private Sub CancelOperation(sender As Object, e As EventArgs) Handles PrixusRoundedButton1.Click


        TryKillOperationTbk()

        Propiedades.Estado = AutoServicioConstantes.EnumEstado.OPERACION_CANCELADA
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO
        RaiseEvent NotificarTermino(Me)
        Application.DoEvents()


    End Sub
    Private Sub TryKillOperationTbk()

        If Not IsNothing(_tbk) Then
            _tbk.Dispose()
            _tbk = Nothing
        End If


    End Sub
    Private Sub IniciarTareaTiempoAgotado()
        ' A new watcher starts when there is none or the last one completed or faulted; a Created
        ' task is started; a running or cancelled one is left alone.
        If (_tiempoAgotadoTask Is Nothing OrElse _tiempoAgotadoTask.Status = TaskStatus.RanToCompletion) OrElse _tiempoAgotadoTask.Status = TaskStatus.Faulted Then
            _tiempoAgotadoTask = Task.Factory.StartNew(TiempoAgotadoAction, _cancellationToken)
        Else
            If (_tiempoAgotadoTask.Status = TaskStatus.Created) Then
                _tiempoAgotadoTask.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the amount, raw response, errors and labels, and sets state and post-action back to
    ''' NINGUNO.
    ''' </summary>
    Public Async Function Limpiar() As Task Implements IAutoServicioVista.Limpiar

        If Not IsNothing(DatosEntrada) Then DatosEntrada.Amount = 0
        If Not IsNothing(DatosSalida) Then DatosSalida.RespuestaCruda = String.Empty

        Propiedades.Errores = New List(Of String)
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.NINGUNO
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO

        lblMensaje.Text = "..."
        lblTitulo.Text = ""

        Await Task.CompletedTask

    End Function

    Public Async Function ActivarVista() As Task Implements IAutoServicioVista.ActivarVista

        ' MomentoActivacion is the start point the watcher measures the timeout from.
        Propiedades.MomentoActivacion = Now
        Propiedades.Errores = New List(Of String)
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO
        DatosSalida.RespuestaCruda = ""
        ' The cancel button stays hidden until the watcher shows it at the timeout.
        PrixusRoundedButton1.Visible = False

        IniciarTareaTiempoAgotado()

        ' The payment starts once the orchestrator has shown this view and released its lock, which
        ' would otherwise drop the payment's end (NotificarTermino).
        BeginInvoke(New MethodInvoker(AddressOf ProcesarPago))

        Await Task.CompletedTask

    End Function

    ''' <summary>
    ''' Async Sub because it is queued as a MethodInvoker; the two steps must run in order, since
    ''' TerminarProceso reads the _tbk and Estado left by the sale.
    ''' </summary>
    Private Async Sub ProcesarPago()

        Await ProcesarDatosEntrada()

        Await TerminarProceso()

    End Sub
    Private Async Function TerminarProceso() As Task

        ' VOLVER (CancelOperation) has released the terminal and reported the end already. With no
        ' terminal while still PROCESANDO, creating it threw: that is reported as not approved.
        If _tbk Is Nothing AndAlso Propiedades.Estado <> AutoServicioConstantes.EnumEstado.PROCESANDO Then Return

        ' Computed before the outcome checks; the short-circuit skips reading rawResponse when no
        ' terminal exists.
        Dim printSuccess = _tbk IsNot Nothing AndAlso PosTbkCs.Utils.ExtractPrintField(_tbk.rawResponse, DatosSalida.RespuestaImpresion)

        ' Three outcomes, in this order: not approved or no terminal, approved but the print field
        ' could not be extracted, or approved with a print field. Only the last copies the raw
        ' response and asks for the output port to be processed.
        If _tbk Is Nothing OrElse _tbk.Estado <> AutoServicioTbk.EstadoTbk.APROBADO Then

            If _tbk IsNot Nothing Then Propiedades.Errores.AddRange(_tbk.Errores)
            Propiedades.Errores.Add("Operación NO APROBADA.")
            Propiedades.Estado = AutoServicioConstantes.EnumEstado.TERMINO_CON_ERRORES
            Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_ERRORES

        ElseIf Not printSuccess Then

            Propiedades.Errores.AddRange(_tbk.Errores)
            Propiedades.Errores.Add("Error al extraer datos del dispositivo POS.")
            Propiedades.Estado = AutoServicioConstantes.EnumEstado.TERMINO_CON_ERRORES
            Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_ERRORES

        Else

            DatosSalida.RespuestaCruda = _tbk.rawResponse

            Propiedades.Estado = AutoServicioConstantes.EnumEstado.TERMINO_SIN_ERRORES
            Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.PROCESAR_PUERTO_SALIDA

        End If

        ' Each path that reaches this line releases the terminal before the host is notified.
        TryKillOperationTbk()

        RaiseEvent NotificarTermino(Me)
        Await Task.CompletedTask

    End Function

    ''' <summary>
    ''' PROCESANDO is set before the terminal is created so TerminarProceso can tell a failed
    ''' creation from a cancellation. Exceptions from the constructor or the sale are caught and
    ''' recorded; if the sale threw, _tbk remains set and its own Estado decides the outcome.
    ''' </summary>
    Private Async Function ProcesarDatosEntrada() As Task

        Propiedades.Estado = AutoServicioConstantes.EnumEstado.PROCESANDO

        Try
            _tbk = New AutoServicioTbk(_tbkPortName, _tbkTimeout, DatosEntrada.Amount, lblMensaje, _tbkTipo, _tbkIdLocal)

            Await _tbk.ProcesarVenta

        Catch ex As Exception

            Propiedades.Errores.Add(ex.Message)

        End Try

        Await Task.CompletedTask

    End Function
End Class
