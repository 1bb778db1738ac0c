' Runs a full-screen self-service parking payment kiosk. A ticket barcode arrives as digit keys
' followed by Enter. The stay is looked up and shown with its price, the card payment runs on a
' Transbank terminal on a serial port, and then the exit is recorded, a receipt is issued and a
' voucher is printed. ManejadorVistas puts one panel from paneles into paBody and sets
' estadoVentana, which controls keyboard capture, terminal polling and the timed return to the
' main panel. Two background loops started in Load share estadoVentana, pollingFlag and toquesLogo
' with the UI thread until cancelacionCierre is cancelled on closing. GestionarPago waits out any
' poll in progress before it opens its own session on the same port.
Imports PosTbkCs
Imports PosTbkCs.Defaults.Enums
Imports System.Drawing.Printing
Imports System.Threading
Imports Sistema_de_Ventas.EstPosAutoSerEnums

Public Class FrmPosAutoServicio


#Region "Properties"
    Public Property RazonSocial As String
    Public Property Direccion As String
    Public Property PrecioPorMinuto As String
    Public Property TiempoMinimoMinutos As String
    Public Property TiempoMaximoMinutos As String
    Public Property CalendarioLinea1 As String
    Public Property CalendarioLinea2 As String
    Public Property NombreImpresora As String
    Public Property Codbus As String
    ''' <summary>
    ''' Written only by ManejadorVistas on the UI thread, but read from pool threads by TbkStatus
    ''' and by the five-second return tasks.
    ''' </summary>
    Private estadoVentana As EstPosAutoSerEnums.PosAutoSerEstado = PosAutoSerEstado.Reposo
    ' cancelar pago tbk
    Private cancellationTokenSource As CancellationTokenSource = New CancellationTokenSource(150000)
    ''' <summary>
    ''' Copied from cancellationTokenSource in Load; that source cancels itself 150000 ms after the
    ''' form is constructed.
    ''' </summary>
    Private cancellationToken As CancellationToken
    ''' <summary>
    ''' Filled by Utils.ExtractPrintField from the terminal response, emptied at the start of each
    ''' payment and drawn verbatim by PrintDocument1_PrintPage.
    ''' </summary>
    Private printField As String = ""
#End Region

#Region "Constructor"

    ''' <summary>
    ''' Each panel gets a distinct name string because ManejadorVistas picks the state by comparing
    ''' panel.Name. A duplicated name would make the first matching Case win for both panels.
    ''' </summary>
    Public Sub New(
                   razonSocial As String,
                   direccion As String,
                   precioPorMinuto As String,
                   tiempoMinimoMinutos As String,
                   tiempoMaximoMinutos As String,
                   calendarioLinea1 As String,
                   calendarioLinea2 As String,
                   nombreImpresora As String,
                   codbus As String,
                   puertoTransbank As String,
                   timeoutTransbank As Integer
                   )

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.RazonSocial = razonSocial
        Me.Direccion = direccion
        Me.PrecioPorMinuto = precioPorMinuto
        Me.TiempoMinimoMinutos = tiempoMinimoMinutos
        Me.TiempoMaximoMinutos = tiempoMaximoMinutos
        Me.CalendarioLinea1 = calendarioLinea1
        Me.CalendarioLinea2 = calendarioLinea2
        Me.NombreImpresora = nombreImpresora
        Me.Codbus = codbus
        ' Both values always replace the field defaults declared further down, because this is the
        ' only constructor.
        Me.puertoTransbank = puertoTransbank
        Me.timeOutTransbank = timeoutTransbank

        ' inicio vistas
        panelPrincipal1 = New PanelPrincipal("panelPrincipal1")
        panelDetallePago1 = New PanelDetallesPago("panelDetallePago1", precioPorMinuto, tiempoMinimoMinutos, tiempoMaximoMinutos)
        panelErrorLectura = New PanelMensaje("panelErrorLectura")
        panelOperacionTbk = New PanelOperacionTbk("panelOperacionTbk")
        panelErrorPago = New PanelMensaje("panelErrorPago")
        panelPagoOk = New PanelMensaje("panelPagoOk")

        ' add paneles
        paneles.AddRange({
            panelPrincipal1,
            panelDetallePago1,
            panelErrorLectura,
            panelOperacionTbk,
            panelErrorPago,
            panelPagoOk
            })
    End Sub


#End Region

#Region "VariablesDireccionamientoConfig"

    Private puertoTransbank As String = "com6"
    Private timeOutTransbank As Integer = 150000
    ''' <summary>
    ''' The live payment session, or Nothing when there is none. TryKillTbkOperation disposes and
    ''' clears it before and after every payment and when Cancel is pressed.
    ''' </summary>
    Private tbkAutoServicio As ClsVentaTbkAutoServicio

#End Region

#Region "Datos"

    ''' <summary>
    ''' Collects digits from ProcessCmdKey until Enter. For example, keys 4, 2, 7 and then Enter
    ''' look up "427", and the buffer is then cleared.
    ''' </summary>
    Dim codBarra As String = ""
    ''' <summary>
    ''' Counts logo taps. ResetToquesLogo zeroes it every five seconds, so three taps inside one
    ''' window close the form.
    ''' </summary>
    Dim toquesLogo As Integer = 0

#End Region

#Region "Constantes"

    ''' <summary>
    ''' These texts are both the main button's label and the key PrixusRoundedButton1_Click
    ''' dispatches on, so the label and the branch stay paired only while both use these constants.
    ''' </summary>
    Private Const constIngreseTicket As String = "POR FAVOR, INGRESE SU TICKET"
    Private Const constPagar As String = "PAGAR"
    Private Const constVolverPanelPrincipal As String = "VOLVER AL MENU PRINCIPAL"
    Private Const constVolverPanelDetallePago As String = "VOLVEL A DETALLES DE PAGO"
    Private Const constOperacionTbk As String = "OPERACIÓN TRANSBANK"

#End Region

#Region "Load"
    ''' <summary>
    ''' The order matters: the main panel is shown first, the panels are filled, and then the two
    ''' cold background tasks start. Starting a task twice throws, so this handler can only run
    ''' once.
    ''' </summary>
    Private Sub FrmPosAutoServicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancellationToken = cancellationTokenSource.Token

        ' fullscreen
        FullScreen(Me, True)

        ManejadorVistas(panelPrincipal1)

        ' arranca todos los paneles y les setea sus valores.
        panelPrincipal1.Inicializar(Me.RazonSocial, Me.Direccion, Me.PrecioPorMinuto, Me.CalendarioLinea1, Me.CalendarioLinea2)

        panelErrorLectura.Inicializar(
                "Ups! lo siento",
                $"ESTIMADO USUARIO SU VALE NO PUDO SER LEIDO.{vbCrLf}{vbCrLf}POR FAVOR, COMUNIQUE AL OPERADOR."
                )

        panelDetallePago1.Inicializar()

        ' Left empty because ManejadorVistas clears the message each time the payment panel
        ' appears and the payment session writes its own progress there.
        panelOperacionTbk.Inicializar("", "")

        panelErrorPago.Inicializar(
                "Ups! lo siento",
                "ESTIMADO USUARIO NO SE PUDO COMPLETAR LA OPERACIÓN DE PAGO."
                )

        panelPagoOk.Inicializar(
                "ENHORABUENA!",
                $"POR FAVOR, ESPERE Y RETIRE COMPROBANTES.{vbCrLf}{vbCrLf} LA OPERACIÓN SE HA COMPLETADO EXITOSAMENTE."
                )

        Me.ResetToquesLogo.Start()

        Me.TbkStatus.Start()

        ' set opacity on
        Me.Opacity = 100.0
    End Sub

#End Region

#Region "ComorbilidadesUi"
    ''' <summary>
    ''' Shows "PROCESANDO" and pumps messages so the label repaints before the swap. It then removes
    ''' every panel in paneles from paBody, adds the requested one and sets estadoVentana plus
    ''' button visibility for that panel. The DoEvents calls can process queued clicks or keys while
    ''' this runs.
    ''' </summary>
    Private Sub ManejadorVistas(ByRef panel As UserControl)
        Me.PrixusRoundedButton1.Text = "PROCESANDO"
        Application.DoEvents()

        ' 1.- quitar todos los paneles
        paneles.ForEach(Sub(t As UserControl)
                            If paBody.Controls.Contains(t) Then
                                paBody.Controls.Remove(t)
                            End If
                        End Sub)

        ' 2.- agregar panel
        paBody.Controls.Add(panel)

        ' 3.- verificar estado
        Select Case panel.Name
            Case panelPrincipal1.Name
                estadoVentana = PosAutoSerEstado.Reposo
                PrixusRoundedButton1.Text = constIngreseTicket
                PrixusRoundedButton1.Visible = True
                btnRegresar.Visible = False
                btnCancelar.Visible = False

            Case panelErrorLectura.Name
                estadoVentana = PosAutoSerEstado.ErrorLectura
                PrixusRoundedButton1.Text = constVolverPanelPrincipal
                PrixusRoundedButton1.Visible = True
                ' Waits five seconds on a pool thread, then returns to the main panel through
                ' Invoke only if the screen is still in an error or success state. If the user
                ' already pressed the button, the state is Reposo and nothing happens. Exceptions,
                ' such as Invoke on a closed form, are swallowed.
                Task.Run(Sub()
                             Try
                                 Thread.Sleep(5000)
                                 If estadoVentana = PosAutoSerEstado.ErrorLectura OrElse
                                    estadoVentana = PosAutoSerEstado.PagoOk _
                                 Then
                                     Me.Invoke(New cambioVista(Sub() ManejadorVistas(panelPrincipal1)))
                                 End If
                             Catch ex As Exception

                             End Try
                         End Sub)
                btnRegresar.Visible = False
                btnCancelar.Visible = False
                btnFullScreen.Visible = False

            Case panelDetallePago1.Name
                estadoVentana = PosAutoSerEstado.DetallesPago
                PrixusRoundedButton1.Text = constPagar
                PrixusRoundedButton1.Visible = True
                btnRegresar.Visible = True
                btnCancelar.Visible = False
                btnFullScreen.Visible = False

            ' Hiding the main button blocks a second payment while this one runs; Cancel is the
            ' only action left, and it disposes the session.
            Case panelOperacionTbk.Name
                estadoVentana = PosAutoSerEstado.RealizandoPago
                panelOperacionTbk.Mensaje = ""
                PrixusRoundedButton1.Text = constOperacionTbk
                PrixusRoundedButton1.Visible = False
                btnRegresar.Visible = False
                btnCancelar.Visible = True
                btnFullScreen.Visible = False

            Case panelErrorPago.Name
                estadoVentana = PosAutoSerEstado.ErrorPago
                PrixusRoundedButton1.Text = constVolverPanelDetallePago
                PrixusRoundedButton1.Visible = True
                btnRegresar.Visible = False
                btnCancelar.Visible = False
                btnFullScreen.Visible = False

            Case panelPagoOk.Name
                estadoVentana = PosAutoSerEstado.PagoOk
                PrixusRoundedButton1.Text = constVolverPanelPrincipal
                PrixusRoundedButton1.Visible = True
                btnCancelar.Visible = False
                btnFullScreen.Visible = False
                ' Same timed return as the read-error case, so a finished kiosk goes back to idle
                ' without a touch.
                Task.Run(Sub()
                             Try
                                 Thread.Sleep(5000)
                                 If estadoVentana = PosAutoSerEstado.ErrorLectura OrElse
                                     estadoVentana = PosAutoSerEstado.PagoOk _
                                 Then
                                     Me.Invoke(New cambioVista(Sub() ManejadorVistas(panelPrincipal1)))
                                 End If
                             Catch ex As Exception
                             End Try
                         End Sub)
                btnRegresar.Visible = False


        End Select

        Application.DoEvents()

    End Sub
#End Region

#Region "Reactividad"

    ''' <summary>
    ''' Scanner input is captured only while idle or showing a read error. retorno is never changed,
    ''' so every key in every state is reported as handled and never reaches the focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Dim retorno As Boolean = True

        If estadoVentana = PosAutoSerEstado.Reposo Or
               estadoVentana = PosAutoSerEstado.ErrorLectura Then

            ' capturar ingreso de numeros
            If keyData = Keys.Enter Then

                Dim rw As New EstacionamientoQueries

                Dim patente As String = ""
                Dim outObtenerNombres As String = ""
                Dim fechaIngreso As Date = Nothing
                ' When the lookup returns True, the detail panel is refreshed with patente,
                ' outObtenerNombres and fechaIngreso before it is shown; otherwise the read-error
                ' panel appears. Either way the buffer is cleared.
                If rw.LeerCodBarra_Patente(codBarra, patente, outObtenerNombres, fechaIngreso) Then
                    panelDetallePago1.Actualizar(patente, outObtenerNombres, fechaIngreso)
                    ManejadorVistas(panelDetallePago1)
                Else
                    ' ha ocurrido un error
                    ManejadorVistas(panelErrorLectura)
                End If

                ' reset
                codBarra = ""
            End If

            ' Keys.D0 through Keys.D9 are 48 through 57, so subtracting 48 gives the digit;
            ' Keys.D7 (55) appends "7". Digits pressed with a modifier carry extra flag bits and
            ' fall outside the range, and numeric keypad keys (96 to 105) are not captured.
            If keyData > 47 And keyData < 58 Then
                Dim numChar As String = CStr(keyData - 48)
                codBarra &= numChar.ToString
                numChar = ""
            End If

            Return True
        End If

        Return retorno

    End Function

#End Region

#Region "Responsividad"

    Private Sub AdjustHeightPaHeader()

        If Not IsNothing(paHeader) Then

            ' Keeps the header at a quarter of the form height; a 1080-pixel form gives 270. The
            ' Double result is converted to Integer on assignment.
            paHeader.Height = Me.Height / 4
        End If
    End Sub

#End Region


#Region "botones"
    ''' <summary>
    ''' The wait cursor works as a reentry guard, since DoEvents inside ManejadorVistas can deliver
    ''' a second click while the first is handled. GestionarPago is Async Sub, so it returns at its
    ''' first Await and the cursor is restored while payment continues with the button already
    ''' hidden.
    ''' </summary>
    Private Sub PrixusRoundedButton1_Click(sender As Object, e As EventArgs) Handles PrixusRoundedButton1.Click

        ' 1.- TEMP brutal, posible extractor para no crear problemas @ cursor
        If PrixusRoundedButton1.Cursor = Cursors.WaitCursor Then
            Return
        End If

        PrixusRoundedButton1.UseWaitCursor = True
        PrixusRoundedButton1.Cursor = Cursors.WaitCursor

        ' 2.- cases
        If PrixusRoundedButton1.Text = constIngreseTicket Then
            ' no hace nada

        ElseIf PrixusRoundedButton1.Text = constPagar Then
            ' comenzar pago
            GestionarPago()


        ElseIf PrixusRoundedButton1.Text = constVolverPanelPrincipal Then
            ' volver
            ManejadorVistas(panelPrincipal1)

        ElseIf PrixusRoundedButton1.Text = constVolverPanelDetallePago Then
            ' volver a panel detalles
            ManejadorVistas(panelDetallePago1)

        End If

        PrixusRoundedButton1.Cursor = Cursors.Arrow
        PrixusRoundedButton1.UseWaitCursor = False
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' StandardPrintController prints without a progress dialog. Assigning pri.Document makes the
    ''' dialog share the document's PrinterSettings, so setting the printer name on the dialog
    ''' targets pd. An unknown printer name makes IsValid False and nothing prints, with no log.
    ''' </summary>
    Private Sub ImprimirDirecto()
        Dim pd As New PrintDocument

        AddHandler pd.PrintPage, AddressOf PrintDocument1_PrintPage

        Dim pri As New PrintDialog
        Dim stdPrintControler As New StandardPrintController

        Try

            pd.PrintController = stdPrintControler
            pri.Document = pd

            'asignar impresora al pd
            pri.PrinterSettings.PrinterName = NombreImpresora

            ' imprimir
            If pd.PrinterSettings.IsValid Then

                pd.Print()
            End If

        Catch ex As Exception
            Elog("Error al imprimir comprobante: " & ex.Message)
            Return
        Finally
            RemoveHandler pd.PrintPage, AddressOf PrintDocument1_PrintPage
            pd.Dispose()
            pri.Dispose()
        End Try
        Return

    End Sub

    ''' <summary>
    ''' Draws the whole voucher text as one page at 7 pt Consolas from point (1, 9); HasMorePages is
    ''' never set, so text past the page bottom is cut off.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs)
        Using fuente As New Font("consolas", 7, FontStyle.Regular), brocha As New SolidBrush(Color.Black)
            e.Graphics.DrawString(printField, fuente, brocha, 1, 9)
        End Using
    End Sub

    ''' <summary>
    ''' Drives FrmIngresoBoleta without showing it by calling its Load handler directly, filling a
    ''' fixed customer RUT and adding one line. Quantity is the stay in minutes and the unit value
    ''' is the per-minute price. The receipt is then emitted with the raw terminal response.
    ''' </summary>
    Private Sub GuardarIngresoBoleta(codbus As String, cantidad As Integer, valorBruto As Decimal, codEstacionamiento As String, respuestaCrudaTbk As String)
        Try
            Dim folio As String = ""
            Using boleta2 As New FrmIngresoBoleta

            boleta2.frmVale_Load(boleta2, New EventArgs)


            ' codigobus is not declared in this class; it is assigned here and then passed to
            ' AgregaLinea.
            codigobus = codbus
            boleta2.TxtRutCliente.Text = "66666666"

            boleta2.ConsultaCliente()
            If boleta2.AgregaLinea(codigobus, cantidad, valorBruto, codEstacionamiento) Then
                boleta2.Mensajes("(1) Articulos Agregados", 0)
                boleta2.FocoUltimaLinea()

                boleta2.EmitirBoleta(folio, respuestaCrudaTbk)
            Else
                MsgBox("FrmEstacionamientoSalida(136): Estimado usuario ha ocurrido un error al crear boleta. Por favor, comunique al administrador.")
            End If
            End Using
        Catch ex As Exception
            Elog("Error al abrir ingreso boleta: " & ex.Message)
        End Try
    End Sub

#End Region


#Region "eventos_view"
    ''' <summary>
    ''' Stops both background loops; each checks cancelacionCierre only after its five-second sleep,
    ''' so it can run up to that long after closing starts.
    ''' </summary>
    Private Sub FrmPosAutoServicio_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' terminar procesos
        ' disparar token
        cancellationTokenSource.Cancel()
        cancelacionCierre.Cancel()
    End Sub

    Private Sub FrmPosAutoServicio_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Try
            ' The form is hidden while the header is resized and messages are pumped, and then
            ' shown again.
            Me.Opacity = 0
            AdjustHeightPaHeader()

            Application.DoEvents()

            Me.Opacity = 100
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub


#End Region

    Private Sub btnRegresar_Click(sender As Object, e As EventArgs) Handles btnRegresar.Click
        ' reinicio Ui
        ManejadorVistas(panelPrincipal1)
    End Sub

    ''' <summary>
    ''' Because the reset loop is not aligned with the taps, the three taps must fall within one
    ''' window lasting anywhere from zero to five seconds.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        toquesLogo += 1

        If toquesLogo = 3 Then
            Me.Close()
        End If
    End Sub

    Private Sub btnFullScreen_Click(sender As Object, e As EventArgs) Handles btnFullScreen.Click
        Sistema_de_Ventas.FullScreen(Me, False)
    End Sub

    ''' <summary>
    ''' Intenta cancelar una operación de cobro TBK
    ''' </summary>
    Private Sub TryKillTbkOperation(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' Disposing the session is the only way the shown code stops a payment; clearing the field
        ' means repeated calls do nothing.
        If Not IsNothing(tbkAutoServicio) Then
            tbkAutoServicio.Dispose()
            tbkAutoServicio = Nothing
        End If
    End Sub

#Region "UserControls"
    Private panelPrincipal1 As PanelPrincipal
    Private panelDetallePago1 As PanelDetallesPago
    Private panelErrorLectura As PanelMensaje
    Private panelOperacionTbk As PanelOperacionTbk
    Private panelErrorPago As PanelMensaje
    Private panelPagoOk As PanelMensaje

    ' lista de paneles
    Private paneles As New List(Of UserControl)

#End Region

#Region "Poll_Loop"
    ''' <summary>
    ''' Set True just before TbkStatus opens the terminal, and reset at the top of the next loop
    ''' pass, including after a failed poll. GestionarPago waits while it is True so the two never
    ''' hold the port together.
    ''' </summary>
    Private pollingFlag As Boolean = False
    ''' <summary>
    ''' Cancelled only in the Closing handler, and checked by both background loops.
    ''' </summary>
    Private cancelacionCierre As New CancellationTokenSource()
#End Region

#Region "Estados"


    Private TareaRegresarPanelPrincipal As New Task(Sub()
                                                        Try
                                                            Thread.Sleep(5000)
                                                            If estadoVentana = PosAutoSerEstado.ErrorLectura OrElse
                                                                estadoVentana = PosAutoSerEstado.PagoOk _
                                                            Then
                                                                Me.Invoke(New cambioVista(Sub() ManejadorVistas(panelPrincipal1)))
                                                            End If
                                                        Catch ex As Exception
                                                        End Try
                                                    End Sub)

    ''' <summary>
    ''' Zeroes toquesLogo, then sleeps five seconds, repeating until closing.
    ''' </summary>
    Private ResetToquesLogo As New Task(Sub()
                                            Try
                                                While Not cancelacionCierre.IsCancellationRequested
                                                    toquesLogo = 0
                                                    Thread.Sleep(5000)
                                                End While

                                            Catch ex As Exception
                                                Console.WriteLine("Error con tarea reset toques logo." & ex.Message)
                                            End Try
                                        End Sub, cancellationToken)

    ''' <summary>
    ''' Every five seconds, and only while idle, opens the terminal on the configured port, polls it
    ''' and writes the result to lblTbkStatusInfo through Invoke. GetResult blocks this loop's pool
    ''' thread for the poll. Nulling tbk after the first Dispose keeps Finally from disposing it a
    ''' second time, and Finally still releases the port when the poll throws.
    ''' </summary>
    Private TbkStatus As New Task(Sub()
                                      While Not cancelacionCierre.IsCancellationRequested
                                          pollingFlag = False

                                          Thread.Sleep(5000)
                                          Dim tbk As PosTbk = Nothing
                                          Try
                                              If estadoVentana = PosAutoSerEstado.Reposo Then
                                                  pollingFlag = True
                                                  tbk = New PosTbk(puertoTransbank, TipoEquipoTbk.Verifone, 3000)
                                                  Dim tbkOn = tbk.Poll(3).GetAwaiter.GetResult
                                                  If tbkOn Then
                                                      Me.Invoke(New cambioVista(Sub()
                                                                                    lblTbkStatusInfo.Text = "..."
                                                                                End Sub))
                                                  Else
                                                      Me.Invoke(New cambioVista(Sub()
                                                                                    lblTbkStatusInfo.Text = "Error de conexión con equipo TBK."
                                                                                End Sub))
                                                  End If

                                                  tbk.Dispose()
                                                  tbk = Nothing
                                              End If
                                          Catch ex As Exception
                                              Console.WriteLine("Error con tarea estado TBK." & ex.Message)
                                          Finally
                                              If tbk IsNot Nothing Then tbk.Dispose()
                                          End Try
                                      End While

                                  End Sub, cancellationToken)

#End Region

#Region "operacion async de cobro"
    ''' <summary>
    ''' Runs one payment from the detail screen to the result screen. pagoOk becomes True as soon as
    ''' the voucher text is extracted. Later failures in the update, the receipt or the printing are
    ''' only logged, and the success panel is still shown. Any earlier failure leads to the
    ''' payment-error panel.
    ''' </summary>
    Private Async Sub GestionarPago()

        Me.printField = ""

        ' kill si quedó viva la op. de cobro
        TryKillTbkOperation(Me, New EventArgs)

        Dim pagoOk As Boolean = False
        Dim EstacionamientoActualizado As Boolean = False
        Dim BotonFuncionaObtenido As Boolean = False
        Dim BoletaGeneradaOk As Boolean = False
        Try
            ManejadorVistas(panelOperacionTbk)
            ' By now ManejadorVistas has moved the state out of Reposo, so TbkStatus starts no new
            ' poll. This only waits out a poll already in progress on the terminal port. Until the
            ' first Await this Async Sub runs on the UI thread; the wait yields, so the screen
            ' keeps responding while it waits.
            While pollingFlag
                Await Task.Delay(3000)
            End While
            ' The session receives the port, the timeout, the total amount and the payment panel's
            ' label, which it uses for progress messages.
            tbkAutoServicio = New ClsVentaTbkAutoServicio(puertoTransbank, timeOutTransbank, panelDetallePago1.MontoTotal, panelOperacionTbk.lblMensaje)

            Await tbkAutoServicio.ProcesarVenta()
            Dim rawResponse = tbkAutoServicio.rawResponse

            ' procesar printField:
            Dim bSuccess = Utils.ExtractPrintField(rawResponse, Me.printField)

            ' A response without a voucher field counts as a failed charge and goes straight to
            ' the error path.
            If Not bSuccess Then Throw New Exception("Error en operación de cóbro.")

            pagoOk = True

            Dim bd As New BD(StrCon)

            ' The statement is built by interpolation; login_id has its single quotes doubled so
            ' an apostrophe cannot end the string literal.
            Dim stUpdate As String = $"
                                    UPDATE venEstacionamiento SET 
                                    salida='{panelDetallePago1.Salida}', 
                                    estadia={panelDetallePago1.EstadiaMinutos}, 
                                    usuarioSal='{Replace(login_id, "'", "''")}', 
                                    monto= {panelDetallePago1.MontoTotal} 
                                    WHERE codEstacionamiento={panelDetallePago1.CodigoEstacionamiento}
                                    "
            ' The result is recorded but does not gate what follows; the receipt is issued whether
            ' or not the update succeeded.
            Dim updateEstacionamientoOk = bd.EjecutarSQL(stUpdate, ,)

            If updateEstacionamientoOk Then
                EstacionamientoActualizado = True
            End If

            ' PrecioPorMinuto is a String converted to Decimal at this call. Text that does not
            ' convert throws here, which skips the receipt and the printing but still shows
            ' success, because pagoOk is already True.
            GuardarIngresoBoleta(Codbus, panelDetallePago1.EstadiaMinutos, PrecioPorMinuto, panelDetallePago1.CodigoEstacionamiento, rawResponse)

            ' a imprimir recibo
            ImprimirDirecto()

        Catch ex As Exception
            Elog("Error en operación de cobro: " & ex.Message)

        Finally
            ' 5.- segurece eliminar op cobro tbk
            TryKillTbkOperation(Me, New EventArgs)
        End Try

        ' 6.- enviar resultado de cobro a la vista
        If pagoOk Then
            ' The screen depends only on pagoOk; both result panels return to idle on their own
            ' after five seconds if nothing else changes the state.
            ManejadorVistas(panelPagoOk)
        Else
            ManejadorVistas(panelErrorPago)
        End If

    End Sub

#End Region

End Class
