' A self-service screen that shows an order's detail lines and total and lets the customer pay or
' cancel; each outcome sets Estado and PostAccion on Propiedades and raises NotificarTermino for
' the host to act on. ActivarVista stamps the activation moment, sets INICIALIZADO, fills the grid
' and labels from DatosEntrada and starts a background timeout loop. That loop switches the view
' to TIEMPO_AGOTADO once the manifest's activity time has passed while the view is still
' initialized and active. Limpiar resets input, errors, state and total, and disposing the control
' cancels the token that stops the loop.
Imports System.Threading

Public Class paAutoServicioDetallesCompra
    Implements IAutoServicioVista,
            IAutoServicioVistaPuertoEntrada(Of AutoServicioDetallesCompraInput),
            IAutoServicioVistaPuertoSalida(Of AutoServicioDetalleValeOutput)


    ''' <summary>
    ''' Shared by every timeout task; cancelled only from the Disposed handler, which is what ends
    ''' the polling loop.
    ''' </summary>
    Private ReadOnly _cancellationTokenSource As New CancellationTokenSource
    Private ReadOnly _cancellationToken As CancellationToken
    ''' <summary>
    ''' Kept so IniciarTareaTiempoAgotado can tell whether a loop from an earlier activation is
    ''' still running.
    ''' </summary>
    Private _tiempoAgotadoTask As Task

    Private Sub paAutoServicioDetallesCompra_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        _cancellationTokenSource.Cancel()
    End Sub

    ''' <summary>
    ''' The loop runs only when TiempoActividad exceeds 5000 ms, and it checks once a second.
    ''' Example: with this view's 25000 ms and activation at 10:00:00, the first check after
    ''' 10:00:25 that finds the view active and still INICIALIZADO fires the timeout. After that,
    ''' Estado is no longer INICIALIZADO, so it will not fire again until the next ActivarVista.
    ''' </summary>
    Private ReadOnly TiempoAgotadoAction As Action = Sub()
                                                         Try
                                                             If Propiedades.VistaManifiesto.TiempoActividad > 5000 Then
                                                                 While Not (_cancellationToken.IsCancellationRequested)
                                                                     Thread.Sleep(1000)
                                                                     Dim flujoInicializado = Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO
                                                                     Dim tiempoAgotado = Propiedades.MomentoActivacion.AddMilliseconds(Propiedades.VistaManifiesto.TiempoActividad) < Now

                                                                     If flujoInicializado AndAlso Propiedades.VistaActiva AndAlso tiempoAgotado Then
                                                                         ' The loop runs off the UI thread, so the state is
                                                                         ' checked again and set, and the event raised, through
                                                                         ' Invoke; its handlers run on the UI thread.
                                                                         Me.Invoke(Sub()
                                                                                       If Propiedades.Estado <> AutoServicioConstantes.EnumEstado.INICIALIZADO Then Return
                                                                                       Propiedades.Estado = AutoServicioConstantes.EnumEstado.TIEMPO_AGOTADO
                                                                                       Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_VISTA_TIEMPO_AGOTADO
                                                                                       RaiseEvent NotificarTermino(Me)
                                                                                   End Sub)
                                                                     End If
                                                                 End While
                                                             End If
                                                         Catch ex As Exception
                                                             ' Any exception ends the loop and is kept as a
                                                             ' message in Errores. Because it is caught here, the
                                                             ' task finishes as RanToCompletion, so a later
                                                             ' activation starts a fresh loop.
                                                             Propiedades.Errores.Add($"Error con tiempo de expiración. {ex.Message}")
                                                         End Try
                                                     End Sub

    Public Sub New(apariencia As AutoServicioVistaApariencia)
        InitializeComponent()
        dgvDetalles.AutoGenerateColumns = False
        ' The manifest's TiempoActividad of 25000 ms is the value the timeout loop compares
        ' against.
        Propiedades = New ClsAutoServicioVistaPropiedades(Me,
                                        New AutoServicioVistaManifiesto() With {
                            .Id = AutoServicioConstantes.EnumIdVista.VISTA_DETALLES,
                            .FlujoAlternativo = False,
                            .Nombre = "VistaDetalle",
                            .TiempoActividad = 25000
                            }, apariencia
                        )
        ' The token is taken once here and passed to every task the view starts, so a single
        ' Cancel reaches all of them.
        _cancellationToken = _cancellationTokenSource.Token
        _DatosSalida = New AutoServicioDetalleValeOutput(0)
        Propiedades.VistaApariencia = apariencia
    End Sub

    Private Sub ProcesarDatosEntrada()
        dgvDetalles.DataSource = DatosEntrada.NotaPedidoDetalles

        ' CInt rounds the price to a whole number, and "N0" adds group separators for the current
        ' culture, e.g. 12500.4 becomes "$12,500" under an English culture.
        Me.lblTotal.Text = "$" & CInt(DatosEntrada.NotaPedidoEncabezado.precio).ToString("N0")
        Me.lblHistorial.Text = $"Vale N° {DatosEntrada.NotaPedidoEncabezado.numdoc} agregado..."
    End Sub

    Private Sub btnAnularCompra_Click(sender As Object, e As EventArgs) Handles btnAnularCompra.Click
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.TERMINO_SIN_ERRORES
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_VISTA_MENU_PRINCIPAL
        RaiseEvent NotificarTermino(Me)
        ' DoEvents pumps pending window messages right after the handlers have run.
        Application.DoEvents()
    End Sub

    Private Sub IniciarTareaTiempoAgotado()

        ' A new loop is started only when none exists or the last one completed or faulted; a loop
        ' that is still running is reused rather than duplicated.
        If (_tiempoAgotadoTask Is Nothing OrElse _tiempoAgotadoTask.Status = TaskStatus.RanToCompletion) OrElse _tiempoAgotadoTask.Status = TaskStatus.Faulted Then
            _tiempoAgotadoTask = Task.Factory.StartNew(TiempoAgotadoAction, _cancellationToken)
        Else
            If _tiempoAgotadoTask.Status = TaskStatus.Created Then _tiempoAgotadoTask.Start()
        End If

    End Sub

    Private Sub btnPagar_Click(sender As Object, e As EventArgs) Handles btnPagar.Click

        Propiedades.Estado = AutoServicioConstantes.EnumEstado.TERMINO_SIN_ERRORES
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.PROCESAR_PUERTO_SALIDA

        ' The amount is read back from the label text that ProcesarDatosEntrada wrote, so any
        ' change to that label's format must keep it convertible by CDec.
        DatosSalida.TotalAmount = CDec(lblTotal.Text)
        RaiseEvent NotificarTermino(Me)
    End Sub

#Region "IAutoServicioVistaPuertoEntrada(Of AutoServicioDetallesCompraInput)"

    Public Property DatosEntrada As AutoServicioDetallesCompraInput Implements IAutoServicioVistaPuertoEntrada(Of AutoServicioDetallesCompraInput).DatosEntrada

    ''' <summary>
    ''' Clearing DatosEntrada and setting Estado to NINGUNO also keeps the timeout loop from firing,
    ''' since it acts only on INICIALIZADO.
    ''' </summary>
    Public Async Function Limpiar() As Task Implements IAutoServicioVista.Limpiar

        DatosEntrada = Nothing

        Propiedades.Errores = New List(Of String)
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.NINGUNO
        DatosSalida.TotalAmount = 0
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO
        Await Task.CompletedTask
    End Function

    ''' <summary>
    ''' MomentoActivacion and Estado are set before the timeout task starts, so its first check
    ''' measures from this activation.
    ''' </summary>
    Public Async Function ActivarVista() As Task Implements IAutoServicioVista.ActivarVista
        Propiedades.MomentoActivacion = Now
        Propiedades.Estado = AutoServicioConstantes.EnumEstado.INICIALIZADO
        Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.NINGUNO
        DatosSalida.TotalAmount = 0

        ProcesarDatosEntrada()
        IniciarTareaTiempoAgotado()
        Await Task.CompletedTask
    End Function

#End Region

#Region "IAutoServicioVistaPuertoSalida(Of AutoServicioDetalleValeOutput)"

    ''' <summary>
    ''' Read-only from outside; the constructor assigns it through its backing field, so the same
    ''' output object is reused across activations.
    ''' </summary>
    Public ReadOnly Property DatosSalida As AutoServicioDetalleValeOutput Implements IAutoServicioVistaPuertoSalida(Of AutoServicioDetalleValeOutput).DatosSalida

#End Region

#Region "IAutoServicioVista"
    Public Property Propiedades As IAutoServicioVistaPropiedades Implements IAutoServicioVista.Propiedades

    Public Event NotificarTermino As IAutoServicioVista.NotificarTerminoEventHandler Implements IAutoServicioVista.NotificarTermino

#End Region

End Class
