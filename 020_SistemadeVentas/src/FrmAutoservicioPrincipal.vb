''' <summary>
''' Kiosk form that keeps every view in Vistas keyed by manifest id. It shows one view at a time
''' inside paBody and decides the next view whenever a view raises NotificarTermino.
''' </summary>
Friend Class FrmAutoservicioPrincipal
    Implements IAutoServicioOrquestador

#Region "Properties"
    '============================================================
    ' General
    '============================================================
    Private ReadOnly configuracion As AutoServicioConfiguracion
    Private ReadOnly utiles As AutoServicioUtiles

    '============================================================
    ' Vale Dependencias
    '============================================================
    '---------- Captadora de vale
    Private ReadOnly captadoraValePuertoSalidaValidador As AutoServicioCaptadoraValeValidadorPuertoSalida

    '---------- Detalles de vale
    Private ReadOnly detallesValeInteractor As AutoServicioDetallesCompraInteractor
    ''' <summary>
    ''' Unlike the voucher validator, this validator is built without database access.
    ''' </summary>
    Private ReadOnly detallesValeValidador As AutoServicioDetallesValeValidadorPuertoSalida

    '============================================================
    ' Transbank
    '============================================================
    '---------- Transbank
    Private ReadOnly transbankInteractor As AutoServicioTransbankInteractor
    '---------- Venta: el vale pagado se emite como boleta
    Private ReadOnly registrarVentaInteractor As New AutoServicioRegistrarVentaInteractor()

    '============================================================
    ' Main Dictionary
    '============================================================
    Public Property Vistas As Dictionary(Of Integer, IAutoServicioVista) Implements IAutoServicioOrquestador.Vistas

    '============================================================
    ' Control Races
    '============================================================
    Private lockObject As Boolean

#End Region

#Region "Metodos"

#Region "Contructor"
    '------------------------------------------------------------
    ' Name: New
    '------------------------------------------------------------
    Sub New(ByVal configuracion As AutoServicioConfiguracion, ByVal utiles As AutoServicioUtiles)

        ' Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()

        '============================================================
        ' General
        '============================================================
        Me.configuracion = configuracion
        Me.utiles = utiles

        '============================================================
        ' Vale
        '============================================================
        '---------- Captadora de vale
        Me.captadoraValePuertoSalidaValidador = New AutoServicioCaptadoraValeValidadorPuertoSalida(
            New AutoServicioDalValeExiste(configuracion.CadenaConexioMaestra),
            New AutoServicioDalValeEstado(configuracion.CadenaConexioMaestra))

        '---------- Detalles de compra
        Me.detallesValeValidador = New AutoServicioDetallesValeValidadorPuertoSalida()
        ' Reading voucher details and orders uses the same master connection string as the voucher
        ' checks.
        Me.detallesValeInteractor = New AutoServicioDetallesCompraInteractor(
            New AutoServicioDalValeLeerDetalles(configuracion.CadenaConexioMaestra),
            New ClsPedido(configuracion.CadenaConexioMaestra))


        '============================================================
        ' Transbank
        '============================================================
        Me.transbankInteractor = New AutoServicioTransbankInteractor()

        ' Poner pantalla completa
        MdlVariables.FullScreen(Me, configuracion.FullScreen)

    End Sub
#End Region

#Region "Evento SizeChanged"

    ''' <summary>
    ''' Fuerza el repintado del formulario al cambiar su tamaño
    ''' </summary>
    Private Sub FrmPosAutoServicio_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Try
            ' Opacity is clamped to the range 0.0 to 1.0, so 100 means fully opaque. Hiding the
            ' form, pumping pending messages, then showing it again makes the whole form repaint
            ' at its new size.
            Me.Opacity = 0
            System.Windows.Forms.Application.DoEvents()
            Me.Opacity = 100
        Catch ex As Exception
            ' A failure here is only written to the console, and the resize goes on.
            Console.WriteLine(ex.Message)
        End Try

    End Sub

#End Region

#End Region

#Region "Cargar la vista de Inicio"
    Private Async Sub FrmAutoservicioPrincipal_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Poner el color de fondo elegido
        Me.BackColor = configuracion.LayoutBackColor

        ' Poner la imagen de fondo escogida
        If Not IsNothing(Me.configuracion.LayoutBackgroundImage) Then
            ' A background image is applied only when one is configured; otherwise only the back
            ' color is set.
            Me.paRoot.BackgroundImage = Me.utiles.ChangeImageOpacity(configuracion.LayoutBackgroundImage, Me.configuracion.LayoutBackgroundImageOpacity)
            Me.paRoot.BackgroundImageLayout = Me.configuracion.LayoutBackgroundImageDesing
        End If

        '======================================================================
        ' Inicializar vistas
        '======================================================================
        Dim paAutoServicioPrincipal As IAutoServicioVista = New paAutoServicioPrincipal(configuracion.Apariencia)
        ' The welcome view is subscribed first, but every view must be registered before any is
        ' selected. Orquestador looks up the loading and message views by id. Two views with the
        ' same manifest id make Dictionary.Add throw ArgumentException.
        Await Me.SubscribirVista(vista:=paAutoServicioPrincipal)

        Dim paAutoServicioCaptadoraVale As IAutoServicioVista = New paAutoServicioCaptadoraVale(configuracion.Apariencia)
        Await Me.SubscribirVista(vista:=paAutoServicioCaptadoraVale)

        Dim paAutoServicioDetallesCompra As IAutoServicioVista = New paAutoServicioDetallesCompra(configuracion.Apariencia)
        Await Me.SubscribirVista(vista:=paAutoServicioDetallesCompra)

        ' The payment view gets the card terminal settings (port, local id, type and timeout)
        ' straight from the configuration.
        Dim paAutoServicioTransbank As IAutoServicioVista = New paAutoServicioTransbank(configuracion.Apariencia,
                                                                   Me.configuracion.tbkPortName,
                                                                   Me.configuracion.tbkIdLocal,
                                                                   Me.configuracion.tbkTipo,
                                                                   Me.configuracion.tbkTimeout)
        Await Me.SubscribirVista(vista:=paAutoServicioTransbank)

        Dim paAutoServicioAprobado As IAutoServicioVista = New paAutoServicioAprobado(configuracion.Apariencia)
        Await Me.SubscribirVista(vista:=paAutoServicioAprobado)

        Dim paAutoServicioTiempoAgotado As IAutoServicioVista = New paAutoServicioTiempoAgotado(configuracion.Apariencia)
        Await Me.SubscribirVista(vista:=paAutoServicioTiempoAgotado)

        ' The loading view is built without the configured appearance, unlike the other views.
        Dim paAutoServicioCargando As IAutoServicioVista = New paAutoServicioCargando()
        Await Me.SubscribirVista(vista:=paAutoServicioCargando)

        Dim paAutoServicioMensaje As IAutoServicioVista = New paAutoServicioMensaje(configuracion.Apariencia)
        Await Me.SubscribirVista(vista:=paAutoServicioMensaje)

        '============================================================
        ' Cargar la vista de bienvenida
        '============================================================
        Await Me.SeleccionarVista(idVista:=paAutoServicioPrincipal.Propiedades.VistaManifiesto.Id)

    End Sub

#End Region

#Region "SeleccionarVista"
    ''' <summary>
    ''' Muestra una vista existente en el Dictionary
    ''' </summary>
    Async Function SeleccionarVista(ByVal idVista As Integer) As Task Implements IAutoServicioOrquestador.SeleccionarVista

        'Indicar proceso de encendido de vista
        lblNotificaciones.Text = "PROCESANDO"
        ' DoEvents lets the label repaint before views are swapped. It also dispatches any queued
        ' input, which can raise NotificarTermino again; lockObject in Orquestador drops those
        ' repeated calls.
        Application.DoEvents()

        ' Remover todas las vistas que estan en la raiz
        Await Me.RemoverTodasVistas()

        ' Insertar a la raiz la vista requerida por el ID
        Me.paBody.Controls.Add(Me.Vistas(idVista).Propiedades.ObtenerControl)

        ' Acomodar la vista dentro del cuerpo principal.
        Me.Vistas(idVista).Propiedades.ObtenerControl.Dock = DockStyle.Fill

        ' Mostrar la vista en la pantalla
        Await Me.Vistas(idVista).ActivarVista()

        ' Indicar la vista como estado Activa
        Me.Vistas(idVista).Propiedades.VistaActiva = True

        'Indicar Termino de encendido de vista
        Application.DoEvents()
        ' The label is hidden by the designer, so this text is seen only if something shows the
        ' label.
        lblNotificaciones.Text = "..."

    End Function

#End Region

#Region "SeleccionarVista(Of T)"
    ''' <summary>
    ''' Muestra una vista existente en el Dictionary con un parametro previamente inyectado
    ''' </summary>
    Async Function SeleccionarVista(Of T)(ByVal idVista As Integer, ByVal datosEntrada As T) As Task Implements IAutoServicioOrquestador.SeleccionarVista
        ' Asignar los datos de entrada desde el recolector(vista)
        DirectCast(Me.Vistas(idVista), IAutoServicioVistaPuertoEntrada(Of T)).DatosEntrada = datosEntrada

        ' Mostrar la vista con los datos asignados en memoria
        Await Me.SeleccionarVista(idVista:=idVista)
    End Function

#End Region

#Region "SubscribirVista"

    ''' <summary>
    ''' Se encarga de Registrar la vista en el Dictionary de vistas
    ''' </summary>
    Async Function SubscribirVista(ByVal vista As IAutoServicioVista) As Task Implements IAutoServicioOrquestador.SubscribirVista
        ' Subscriptions go to a pool thread, but Load awaits each one before starting the next.
        ' Because of that, Dictionary.Add never runs twice at once, and the shared Dictionary
        ' stays consistent.
        Await Task.Run(Sub()

                           ' Declarar las dependencias que requieren de la orquestadora
                           If IsNothing(Me.Vistas) Then
                               ' Vistas stays Nothing until the first subscription. Any method
                               ' that walks or indexes it before Load has subscribed a view throws
                               ' NullReferenceException.
                               Me.Vistas = New Dictionary(Of Integer, IAutoServicioVista)
                           End If

                           ' Configurar las vistas
                           Me.Vistas.Add(key:=vista.Propiedades.VistaManifiesto.Id, value:=vista)
                           ' NotificarTermino is the only path from a view back into the flow.
                           ' Every registered view reports to Orquestador.
                           AddHandler vista.NotificarTermino, AddressOf Me.Orquestador
                       End Sub)
    End Function
#End Region

#Region "LimpiarTodasVistas"

    ''' <summary>
    ''' Regresa todas las vistas a su estado inicial
    ''' </summary>
    Async Function LimpiarTodasVistas() As Task Implements IAutoServicioOrquestador.LimpiarTodasVistas
        ' Views are cleared one at a time, each Limpiar finishing before the next starts.
        For Each handle As KeyValuePair(Of Integer, IAutoServicioVista) In Me.Vistas
            Await handle.Value.Limpiar()
        Next
    End Function

#End Region

#Region "LimpiarVista"
    ''' <summary>
    ''' Limpia la vista para ocultar informacion previa
    ''' </summary>
    Async Function LimpiarVista(ByVal vista As IAutoServicioVista) As Task Implements IAutoServicioOrquestador.LimpiarVista
        ' A view that is not registered is ignored without error.
        If Me.Vistas.ContainsKey(vista.Propiedades.VistaManifiesto.Id) Then
            Await Me.Vistas(vista.Propiedades.VistaManifiesto.Id).Limpiar()
        End If
    End Function
#End Region

#Region "RemoverTodasVistas"
    ''' <summary>
    ''' Remueve todas las vistas que estan en el cuerpo principal
    ''' </summary>
    Async Function RemoverTodasVistas() As Task Implements IAutoServicioOrquestador.RemoverTodasVistas
        ' The loop runs on a pool thread, and each removal is marshalled back with Invoke. This
        ' works only because the awaiting caller has released the UI thread. Blocking on this Task
        ' from the UI thread, with Wait or Result, would leave Invoke waiting forever.
        Await Task.Run(Sub()
                           For Each handle As KeyValuePair(Of Integer, IAutoServicioVista) In Me.Vistas
                               ' Only controls currently shown are removed. Views stay registered
                               ' in Vistas and can be shown again.
                               If Me.paBody.Controls.Contains(handle.Value.Propiedades.ObtenerControl) Then
                                   Me.Invoke(Sub()
                                                 ' The view is marked inactive before its control
                                                 ' leaves paBody.
                                                 handle.Value.Propiedades.VistaActiva = False
                                                 Me.paBody.Controls.Remove(handle.Value.Propiedades.ObtenerControl)
                                             End Sub)
                               End If
                           Next
                       End Sub)
    End Function
#End Region

#Region "RemoverVista"
    ''' <summary>
    ''' Remueve la vista especificada
    ''' </summary>
    Async Function RemoverVista(ByVal vista As IAutoServicioVista) As Task Implements IAutoServicioOrquestador.RemoverVista
        ' Only the registration is removed. If the view's control is in paBody, it stays there.
        If Me.Vistas.ContainsKey(vista.Propiedades.VistaManifiesto.Id) Then
            vista.Propiedades.VistaActiva = False
            Me.Vistas.Remove(vista.Propiedades.VistaManifiesto.Id)
        End If

        ' The work is synchronous; this keeps the Task signature required by the interface.
        Await Task.CompletedTask
    End Function

#End Region

#Region "Orquestador"
    ''' <summary>
    ''' Define los flujos a procesar entre las vistas
    ''' </summary>
    ''' <param name="sender"></param>
    Private Async Sub Orquestador(sender As IAutoServicioVista) Implements IAutoServicioOrquestador.Orquestador

        '-------------------------------------------------------------
        ' Control de activaciones al mismo tiempo causada por rebotes
        '-------------------------------------------------------------
        If Not Me.lockObject Then
            ' Poner el bloqueo de procesamiento
            Me.lockObject = True

            '----------------------------------------------------------
            ' Cargar vista de cargando
            '----------------------------------------------------------
            Await Me.SeleccionarVista(idVista:=AutoServicioConstantes.EnumIdVista.VISTA_CARGANDO)

            Try

                ' Reproducir sonido al confirmar que se puede seguir
                Console.Beep()
                ' These four flags are checked before the sender's id. Returning to the welcome
                ' view wins over timeout, timeout wins over errors, and errors win over the
                ' per-view flow further down.
                Dim postAccionPrincipal As Boolean = sender.Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_VISTA_MENU_PRINCIPAL
                Dim postAccionTiempoAgotado As Boolean = sender.Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_VISTA_TIEMPO_AGOTADO
                Dim postAccionFlujoEntreVistas As Boolean = sender.Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.PROCESAR_PUERTO_SALIDA
                Dim postAccionMostrarErrores As Boolean = sender.Propiedades.PostAccion = AutoServicioConstantes.EnumPostAccion.MOSTRAR_ERRORES

                ' Controlar si no cumple con algún requisito
                If postAccionPrincipal Then

                    ' Limpiar vistas
                    Await Me.LimpiarTodasVistas()

                    ' Mostrar la vista
                    Await Me.SeleccionarVista(idVista:=AutoServicioConstantes.EnumIdVista.VISTA_PRINCIPAL)

                ElseIf postAccionTiempoAgotado Then

                    ' Mostrar la vista de tiempo agotado
                    Await Me.SeleccionarVista(Of IAutoServicioVista)(idVista:=AutoServicioConstantes.EnumIdVista.VISTA_TIEMPO_AGOTADO,
                                                                     datosEntrada:=sender)

                ElseIf postAccionMostrarErrores Then
                    ' Normalizar los errores
                    Dim msgError As AutoServicioMensajeInput

                    ' Errors raised by the payment view are tied to the view registered under id 2
                    ' rather than to the payment view itself. This throws KeyNotFoundException if
                    ' no view uses id 2.
                    If sender.Propiedades.VistaManifiesto.Id = AutoServicioConstantes.EnumIdVista.VISTA_TRANSBANK Then
                        msgError = New AutoServicioMensajeInput(Me.Vistas(2),
                                                                String.Join(vbNewLine, sender.Propiedades.Errores))
                    Else
                        msgError = New AutoServicioMensajeInput(sender,
                                                                String.Join(vbNewLine, sender.Propiedades.Errores))
                    End If

                    ' Mostrar cuadro de errores
                    Await Me.SeleccionarVista(Of AutoServicioMensajeInput)(idVista:=AutoServicioConstantes.EnumIdVista.VISTA_MENSAJE,
                                                                           datosEntrada:=msgError)
                ElseIf sender.Propiedades.VistaManifiesto.Id = AutoServicioConstantes.EnumIdVista.VISTA_PRINCIPAL Then

                    ' Mostrar la vista
                    Await Me.SeleccionarVista(idVista:=AutoServicioConstantes.EnumIdVista.VISTA_CAPTADORA_VALE)

                ElseIf sender.Propiedades.VistaManifiesto.Id = AutoServicioConstantes.EnumIdVista.VISTA_CAPTADORA_VALE Then
                    ' Pasar datos entre vistas
                    ' Pasar datos y activación entre vistas Vales
                    If postAccionFlujoEntreVistas Then
                        ' The captured voucher is checked, for example that it exists and its
                        ' state, by the validator built in the constructor. The interactor then
                        ' turns it into the input for the details view.
                        Await Me.FlujoEntreVistas(Of AutoServicioCapturadoraValeOutput, AutoServicioDetallesCompraInput)(vistaActual:=sender,
                                                                                                                vistaSiguiente:=AutoServicioConstantes.EnumIdVista.VISTA_DETALLES,
                                                                                                                validador:=Me.captadoraValePuertoSalidaValidador,
                                                                                                                interactor:=Me.detallesValeInteractor)
                    End If

                ElseIf sender.Propiedades.VistaManifiesto.Id = AutoServicioConstantes.EnumIdVista.VISTA_DETALLES Then
                    ' Pasar datos entre vistas
                    ' Pasar datos y activación entre vistas Vales
                    If postAccionFlujoEntreVistas Then
                        ' The details output is validated and then converted into the input that
                        ' the payment view receives before it is shown.
                        Await Me.FlujoEntreVistas(Of AutoServicioDetalleValeOutput, AutoServicioTransbankInput)(vistaActual:=sender,
                                                                                        vistaSiguiente:=AutoServicioConstantes.EnumIdVista.VISTA_TRANSBANK,
                                                                                        validador:=Me.detallesValeValidador,
                                                                                        interactor:=Me.transbankInteractor)
                    End If

                ElseIf sender.Propiedades.VistaManifiesto.Id = AutoServicioConstantes.EnumIdVista.VISTA_TRANSBANK Then
                    ' Pasar datos entre vistas
                    ' Procesar flujo y datos
                    If postAccionFlujoEntreVistas Then

                        ' Emitir la venta del vale pagado (el pedido de la vista de detalles, la respuesta del equipo)
                        Dim venta = Await Me.registrarVentaInteractor.Procesar(New AutoServicioRegistrarVentaInput With {
                            .Pedido = DirectCast(Me.Vistas(AutoServicioConstantes.EnumIdVista.VISTA_DETALLES), IAutoServicioVistaPuertoEntrada(Of AutoServicioDetallesCompraInput)).DatosEntrada.NotaPedidoEncabezado,
                            .RespuestaTbk = DirectCast(sender, IAutoServicioVistaPuertoSalida(Of AutoServicioTransbankOutput)).DatosSalida.RespuestaCruda})
                        If venta.Item2.Any Then
                            Await Me.SeleccionarVista(Of AutoServicioMensajeInput)(idVista:=AutoServicioConstantes.EnumIdVista.VISTA_MENSAJE,
                                                                                   datosEntrada:=New AutoServicioMensajeInput(Me.Vistas(AutoServicioConstantes.EnumIdVista.VISTA_PRINCIPAL), String.Join(vbNewLine, venta.Item2)))
                        Else
                            ' Si el pago fue Aprobado (flujo)
                            Await Me.SeleccionarVista(idVista:=AutoServicioConstantes.EnumIdVista.VISTA_APROBADO)
                        End If
                    End If

                ElseIf sender.Propiedades.VistaManifiesto.Id = AutoServicioConstantes.EnumIdVista.VISTA_TIEMPO_AGOTADO Then
                    '' Pasar datos entre vistas
                    ' Procesar flujo y datos
                    If postAccionFlujoEntreVistas Then

                        ' Seleccionar la vista de salida(IAutoServicioVista)
                        Dim vistaSalidaGeneric As IAutoServicioVista = DirectCast(sender, IAutoServicioVistaPuertoSalida(Of IAutoServicioVista)).DatosSalida

                        ' Obtenemos el id de la vista de salida dinamicamente, esto evita forzar a pasar por el inventario del SOLID
                        Dim idVistaSalida As Integer = vistaSalidaGeneric.Propiedades.VistaManifiesto.Id

                        ' Seleccionar la siguiente vista segun el ID configurado en la vista 
                        Await Me.SeleccionarVista(idVista:=idVistaSalida)
                    End If

                ElseIf sender.Propiedades.VistaManifiesto.Id = AutoServicioConstantes.EnumIdVista.VISTA_MENSAJE Then
                    '' Pasar datos entre vistas
                    ' Procesar flujo y datos
                    If postAccionFlujoEntreVistas Then

                        ' Seleccionar la vista de salida(IAutoServicioVista)
                        Dim vistaSalidaGeneric As IAutoServicioVista = DirectCast(sender, IAutoServicioVistaPuertoSalida(Of IAutoServicioVista)).DatosSalida

                        ' Obtenemos el id de la vista de salida dinamicamente, esto evita forzar a pasar por el inventario del SOLID
                        Dim idVistaSalida As Integer = vistaSalidaGeneric.Propiedades.VistaManifiesto.Id

                        ' Seleccionar la siguiente vista segun el ID configurado en la vista 
                        Await Me.SeleccionarVista(idVista:=idVistaSalida)
                    End If

                End If


            Catch ex As Exception
                ' Any error while routing is written to the console and swallowed, so the kiosk
                ' keeps running.
                Console.WriteLine(ex.Message)
            Finally
                ' The lock is released before the restore check below, so that final reset to the
                ' welcome view runs without the lock held.
                Me.lockObject = False
            End Try

            '--------------------------------------------------------------
            ' Restablecer vista a principal
            '--------------------------------------------------------------
            If Me.paBody.Controls.Contains(Me.Vistas(AutoServicioConstantes.EnumIdVista.VISTA_CARGANDO).Propiedades.ObtenerControl) Then

                ' Limpiar vistas
                Await Me.LimpiarTodasVistas()

                ' Mostrar vista
                Await Me.SeleccionarVista(idVista:=AutoServicioConstantes.EnumIdVista.VISTA_PRINCIPAL)
            End If

        End If

    End Sub
#End Region

#Region "FlujoEntreVistas"
    ''' <summary>
    ''' Se encarga de dirigir las vistas de forma dinamica
    ''' </summary>
    Private Async Function FlujoEntreVistas(Of I, O)(ByVal vistaActual As IAutoServicioVista,
                                                     ByVal vistaSiguiente As AutoServicioConstantes.EnumIdVista,
                                                     ByVal validador As IAutoServicioVistaPuertoSalidaValidador(Of I),
                                                     ByVal interactor As IAutoServicioInteractor(Of I, O)) As Task

        ' Inicializar lista de errores
        Dim vistaSalida As IAutoServicioVistaPuertoSalida(Of I) = DirectCast(vistaActual, IAutoServicioVistaPuertoSalida(Of I))
        ' An empty list means the view's output is valid.
        Dim listaErrores As List(Of String) = Await validador.ValidarDatosSalida(vistaSalida)

        ' Iterar la validación de la salida
        If listaErrores.Any Then

            ' The failing view is handed to the message view together with the joined errors, one
            ' per line.
            Dim msgError As New AutoServicioMensajeInput(vistaActual,
                                                         String.Join(vbNewLine, listaErrores))

            Await Me.SeleccionarVista(Of AutoServicioMensajeInput)(idVista:=AutoServicioConstantes.EnumIdVista.VISTA_MENSAJE,
                                                                   datosEntrada:=msgError)
            ' The interactor never runs on output that failed validation. The current view stays
            ' reachable through the message view.
            Exit Function
        Else

            ' Ejecuta el interactor para obtener los valores de salida del mismo
            Dim resultadoInteractor As (O, List(Of String)) = Await interactor.Procesar(vistaSalida.DatosSalida)

            ' Si la validación de salida del interactor tiene errores
            If resultadoInteractor.Item2.Any Then

                ' Mostrar errores
                Dim mensajeInputError As New AutoServicioMensajeInput(vistaActual,
                                                                      String.Join(vbNewLine, resultadoInteractor.Item2))

                ' When the interactor reports errors, its first tuple item is discarded and the
                ' next view is not selected.
                Await Me.SeleccionarVista(Of AutoServicioMensajeInput)(idVista:=AutoServicioConstantes.EnumIdVista.VISTA_MENSAJE,
                                                                       datosEntrada:=mensajeInputError)
                Exit Function
            Else

                ' Seleccionar la siguiente vista requerida por el método o función
                Await Me.SeleccionarVista(Of O)(idVista:=vistaSiguiente,
                                                datosEntrada:=resultadoInteractor.Item1)
            End If

        End If

    End Function
#End Region


End Class
