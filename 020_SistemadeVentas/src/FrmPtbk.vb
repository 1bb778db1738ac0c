' Runs one request against a card payment terminal over a serial port and shows its progress and
' outcome in a fixed-size window. The constructor opens the port from the INI setting and starts a
' worker that keeps the UI responsive. Shown starts a one-second countdown and calls Envio. Envio
' frames the command and hands it to EnvioTR, which waits for ACK, NAK or the countdown reaching
' zero. Replies arrive in SerialPort1_DataReceived, which buffers them until a frame is complete,
' acknowledges it, records its response code in dicdatos and, for an approved reply with enough
' fields, writes a receipt file and notifies the parent form. Most paths end with
' ReportProgress(5), whose handler shows the message for the code, waits two seconds and closes
' the form; confirmacion, recibido and dicdatos are written on the serial event thread and read on
' the UI thread.
Imports System.IO.Ports
Imports ExternalClass
Imports System.Text
Imports System.Threading
Imports System.ComponentModel
Imports System.IO
Public Class FrmPtbk

    ''' <summary>
    ''' Cast to FrmIngresoBoleta in CrearArchivoPago, so it must be that type whenever an approved
    ''' reply is saved.
    ''' </summary>
    Public formulariopadre As Form
    ''' <summary>
    ''' Holds an EnvioReq value; it picks the command Envio builds, the title set in Load and the
    ''' final label text.
    ''' </summary>
    Public comando As Integer
    ''' <summary>
    ''' Venta reads the "Monto" key and Anulacion reads "IdCorrelativo"; a missing key throws
    ''' KeyNotFoundException in Envio, and for Venta also in Load.
    ''' </summary>
    Public parametros As Dictionary(Of String, String)
    ''' <summary>
    ''' Datos recibidos del Banco: El banco devuelve todos los valores separados por |
    ''' </summary>
    Public respdatos As New List(Of String)

    ''' <summary>
    ''' Valor que alamcena el padre y determni que pasa una vez que se imprime el comprobante
    ''' </summary>
    Public original As Integer

    ''' <summary>
    ''' Second field of the last "0900" frame, kept as text; progress case 8 turns it into a number
    ''' with CInt.
    ''' </summary>
    Dim intermedio As String
    ''' <summary>
    ''' Written over the first element of the response list before the receipt file is saved.
    ''' </summary>
    Friend tipopago As Integer
    ''' <summary>
    ''' Receipt files are written only while this is 1.
    ''' </summary>
    Public ORIGEN As Integer = 1

    Dim Ini As CIniClass


    Dim maximotime As DateTime
    Dim inicio As DateTime = Nothing
    Dim respuesta As Boolean



    ''' <summary>
    ''' Set to -1 by EnvioTR to mean "still waiting"; DataReceived sets it to Acknowledge or
    ''' NegativeAcknowledge, and EnvioTR sets Timeout itself when the countdown runs out.
    ''' </summary>
    Dim confirmacion As TwoStepProtocol
    ''' <summary>
    ''' Maps terminal response codes and this form's own codes 100–102 to display text; every lookup
    ''' checks ContainsKey first.
    ''' </summary>
    Dim dicmensajes As Dictionary(Of Integer, String)
    ''' <summary>
    ''' Last numeric response code received, shown in TxtMensajes by doProcess.
    ''' </summary>
    Dim codmsg As Integer

    ''' <summary>
    ''' Becomes 1 only for a reply with code 0 and at least 20 fields; otherwise it stays 0.
    ''' </summary>
    Public aprobado As Integer = 0

    Dim logstrenvio, logstr As String
    ''' <summary>
    ''' Keys are pre-filled with "" by CargaDic, so the comparisons in the progress handler never
    ''' meet a missing key.
    ''' </summary>
    Dim dicdatos As New Dictionary(Of String, String)
    Dim procesocompleto As Boolean
    ''' <summary>
    ''' Collects text across DataReceived events until a frame that has started with STX also
    ''' contains ETX.
    ''' </summary>
    Dim recibido As String = ""

    ''' <summary>
    ''' Indica si el aviso de error de timeout se ver / no se ver (Por defecto se ve).
    ''' </summary>
     Public sErrorTime As String
    ''' <summary>
    ''' Guarda el nivel de error de log para escribir en el txt (por defecto escribe en el log).
    ''' </summary>
     Public sLogFormat As String
    ''' <summary>
    ''' Devuelve y establece la ruta de acceso y el nombre del archivo de registro.
    ''' </summary>
     Public logfile As String

    ''' <summary>
    ''' Passed as sPathName to Log, which hands it to ErrorLog.
    ''' </summary>
    Public dirdellog As String = My.Application.Info.DirectoryPath & "\log\T_Log.txt"
#Region "CONSTRUCTOR"
    ''' <summary>
    ''' The port is opened here, before the form is shown, so a failure is logged before any request
    ''' is built.
    ''' </summary>
    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' The bar starts full and Standard, then switches to Marquee further down once
        ' communication has started.
        ProgressBarX1.Value = ProgressBarX1.Maximum
        ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Standard


        ' The countdown is a time of day on a fixed date: 0:00:30 means 30 seconds left.
        ' BackgroundWorker2 takes one second off per tick, and EnvioTR treats exactly 0:00:00 as a
        ' timeout.
        DateTimeInput1.Value = New Date(2000, 1, 1, 0, 0, 30)
        Label1.TextAlign = ContentAlignment.MiddleCenter

        BackgroundWorker1.RunWorkerAsync()
        CargaDic()
        CargaMensajes()

        IniciarComunicacion()

        inicio = Now
        maximotime = DateTimeInput1.Value


        ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Marquee

        Me.Text = ""
        ' Setting the minimum and maximum to the current size stops the user from resizing the
        ' window.
        Me.MinimumSize = Size
        Me.MaximumSize = Size

        ' The countdown and its label stay hidden; the countdown still runs and drives the
        ' timeout.
        Label2.Visible = False
        DateTimeInput1.Visible = False
    End Sub

#End Region


    Private Sub FrmPtbk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.EnableGlass = False

        'TITULOS VENTANA
        Select Case comando
            Case EnvioReq.Venta
                ' Zero decimals with digit grouping, so a "Monto" of 15000 appears with the
                ' current culture's thousands separator.
                Dim monto As String = FormatNumber(parametros("Monto"), 0, TriState.False, TriState.False, TriState.True)
                Label1.Text = "REALIZANDO VENTA $" & monto
            Case EnvioReq.UltimaVenta
                Label1.Text = "ULTIMA VENTA..."
            Case EnvioReq.Anulacion
                Label1.Text = "ANULANDO..."
            Case EnvioReq.Totales
                Label1.Text = "TOTALES..."
            Case EnvioReq.VDetalle
                Label1.Text = "DETALLE..."
            Case Else
                Label1.Text = "ENVIANDO..."
        End Select
    End Sub

    ''' <summary>
    ''' Runs after the window is visible. The countdown is reset so time spent before showing
    ''' doesn't count. Envio then runs on the UI thread and stays inside EnvioTR's wait loop, which
    ''' pumps messages so the countdown and progress events keep running.
    ''' </summary>
    Private Sub FrmPtbk_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        DateTimeInput1.Value = New Date(2000, 1, 1, 0, 0, 30)
        BackgroundWorker2.RunWorkerAsync()
        Envio(comando, parametros)
    End Sub


#Region "PUERTO SERIAL"

    ''' <summary>
    ''' Any open port is flushed and closed first. The port name comes from section "PUNTO VENTA",
    ''' key "PUERTOTBK", with "COM1" as the default, and it is set to 115200 baud, 8 data bits, no
    ''' parity, 1 stop bit. If opening fails, the error is logged and the port stays closed until
    ''' EnviarDatos tries again.
    ''' </summary>
    Private Sub IniciarComunicacion()
        Try


            If SerialPort1.IsOpen Then
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
                SerialPort1.Close()
            End If


            Ini = New CIniClass

            Ini.Archivo = dirini
            ' Only blocking reads use this 30 ms limit; DataReceived uses ReadExisting, which
            ' returns whatever is buffered.
            SerialPort1.ReadTimeout = 30
            SerialPort1.PortName = Ini.LeeIni("PUNTO VENTA", "PUERTOTBK", "COM1")
            SerialPort1.BaudRate = 115200
            SerialPort1.DataBits = 8
            SerialPort1.Parity = IO.Ports.Parity.None
            SerialPort1.StopBits = 1
            ' Zero is Handshake.None.
            SerialPort1.Handshake = 0
            SerialPort1.ReadBufferSize = 8192
            SerialPort1.Open()

        Catch ex As Exception

            Dim msg As String = String.Format("Error – ‘{0}’", NameOf(IniciarComunicacion)) & ex.Message
            Log(dirdellog, msg, ex.StackTrace, True, MessageBoxIcon.Exclamation, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Only "Comando" and "CodigoRespuesta" are written later; the other keys stay empty.
    ''' </summary>
    Private Sub CargaDic()
        dicdatos("Comando") = ""
        dicdatos("CodigoRespuesta") = ""
        dicdatos("Codigodecomercio") = ""
        dicdatos("TerminalID") = ""
        dicdatos("NumeroTicket/Boleta") = ""
        dicdatos("CodigoAutorizacion") = ""
        dicdatos("Monto") = ""
        dicdatos("NumerodeCuotas") = ""
        dicdatos("MontoCuota") = ""
        dicdatos("Ult4Digitos") = ""
        dicdatos("NumeroOperacion") = ""
        dicdatos("TipoTarjeta") = ""
        dicdatos("FechaContable") = ""
        dicdatos("NumerodeCuenta") = ""
        dicdatos("AbreTarjeta") = ""
        dicdatos("FechaTransaccion") = ""
        dicdatos("HoraTransaccion") = ""
        dicdatos("Empleado") = ""
        dicdatos("Propina") = ""
    End Sub


    ''' <summary>
    ''' The indexer overwrites existing keys, so the texts for 80, 81 and 82 in the second block
    ''' replace the ones set a few lines earlier. There is no entry for 23, so that code shows no
    ''' text.
    ''' </summary>
    Private Sub CargaMensajes()
        dicmensajes = New Dictionary(Of Integer, String)
        dicmensajes(0) = "Aprobado"
        dicmensajes(1) = "Rechazado"
        dicmensajes(2) = "Host no Responde"
        dicmensajes(3) = "Conexión Fallo"
        dicmensajes(4) = "Transacción ya Fue Anulada"
        dicmensajes(5) = "No existe Transacción para Anular"
        dicmensajes(6) = "Tarjeta no Soportada"
        dicmensajes(7) = "Transacción Cancelada desde el POS"
        dicmensajes(8) = "No puede Anular Transacción Debito"
        dicmensajes(9) = "Error Lectura Tarjeta"
        dicmensajes(10) = "Monto menor al mínimo permitido"
        dicmensajes(11) = "No existe venta"
        dicmensajes(12) = "Transacción No Soportada"
        dicmensajes(13) = "Debe ejecutar cierre "
        dicmensajes(14) = "No hay Tono"
        dicmensajes(15) = "Archivo BITMAP.DAT no encontrado. Favor cargue"
        dicmensajes(16) = "Error Formato Respuesta del HOST"
        dicmensajes(17) = "Error en los 4 últimos dígitos."
        dicmensajes(18) = "Menú invalido"
        dicmensajes(19) = "ERROR_TARJ_DIST"
        dicmensajes(20) = "Tarjeta Invalida"
        dicmensajes(21) = "Anulación. No Permitida"
        dicmensajes(22) = "TIMEOUT"
        dicmensajes(24) = "Impresora Sin Papel"
        dicmensajes(25) = "Fecha Invalida"
        dicmensajes(26) = "Debe Cargar Llaves"
        dicmensajes(57) = "RECHAZADO"
        dicmensajes(70) = "Error de formato Campo de Boleta MAX 6"
        dicmensajes(73) = " Rechazado"
        dicmensajes(80) = "Solicitando Conformar Monto"
        dicmensajes(81) = "Solicitando Ingreso de Clave"
        dicmensajes(82) = "Enviando transacción al Host"
        dicmensajes(88) = "Error Cantidad Cuotas"
        dicmensajes(93) = "Declinada"

        ' Codes 78–82 arrive as intermediate step messages; progress case 8 shows its own short
        ' prompts for them, and these texts go to the log.
        dicmensajes(78) = "Lectura de Tarjeta " & ChrW(&HF0E0) & " Código 78"
        dicmensajes(79) = "Confirmación de Monto " & ChrW(&HF0E0) & " Código 79"
        dicmensajes(80) = "Selección de Cuotas " & ChrW(&HF0E0) & " Código 80"
        dicmensajes(81) = "Ingreso de Pinpass " & ChrW(&HF0E0) & " Código 81"
        dicmensajes(82) = "Envío de Tx a Transbank " & ChrW(&HF0E0) & " Código 82"

        ' These codes are set by this form rather than the terminal: 100 when a frame brings no
        ' recognised code, 101 when Escape is pressed, 102 after a NAK.
        dicmensajes(100) = "IMPOSIBLE CONECTAR"
        dicmensajes(101) = "Cancelado por el Usuario"
        dicmensajes(102) = "Problema al Conectar - Re-Intente"

    End Sub

    ''' <summary>
    ''' Sends the framed request once, since the loop runs for one attempt, then blocks on the UI
    ''' thread. It polls every 5 ms, pumping messages, until DataReceived changes confirmacion, the
    ''' form is disposed or the countdown reaches zero. It returns 6 (Acknowledge) on ACK and 0
    ''' otherwise.
    ''' </summary>
    Private Function EnvioTR(datos As String) As Integer
        Dim respuesta As Integer = 0

        Dim tiempo As Integer = 30
        Dim inicio As DateTime = Nothing
        Dim procesocompleto As Boolean = False
        inicio = Now

        Dim REINTENTOS As Integer = 1

        For i As Integer = 1 To REINTENTOS
            inicio = Now
            ' -1 is not a member of TwoStepProtocol; it only marks that no answer has come yet.
            confirmacion = -1
            EnviarDatos(datos)


            ' For VDetalle and CambioModo, ReportProgress(5) is raised right after sending, so the
            ' form shows its result and closes after two seconds without waiting for a reply.
            Select Case comando
                Case EnvioReq.VDetalle
                    BackgroundWorker1.ReportProgress(5)

                Case EnvioReq.CambioModo
                    BackgroundWorker1.ReportProgress(5)

                Case EnvioReq.CargaLLaves

            End Select
            Thread.Sleep(5)


            While confirmacion = -1
                ' Leaving here returns 0, the default Integer value.
                If IsDisposed Then Exit Function
                Thread.Sleep(5)
                Application.DoEvents()

                Dim segundos As Integer = DateDiff(DateInterval.Second, inicio, Now)
                ' Only the exact value 0:00:00 on the starting date counts. Once the countdown
                ' goes past it, the value moves into the previous day and this test no longer
                ' matches.
                If DateTimeInput1.Value = New Date(2000, 1, 1, 0, 0, 0) Then
                    confirmacion = TwoStepProtocol.Timeout
                    Exit While
                End If
            End While

        Next

        Select Case confirmacion
            Case TwoStepProtocol.Acknowledge
                respuesta = CInt(confirmacion)

            ' A NAK records code 102, so the closing message reads "PROBLEMA AL CONECTAR -
            ' RE-INTENTE".
            Case TwoStepProtocol.NegativeAcknowledge
                dicdatos("CodigoRespuesta") = CStr(102)

                BackgroundWorker1.ReportProgress(5)

            Case TwoStepProtocol.Timeout
                MsgBox("Timeout Datos")

                BackgroundWorker1.ReportProgress(5)

        End Select
        Return respuesta


    End Function


    ''' <summary>
    ''' Runs on the port's event thread. The 100 ms pause lets more bytes of the same frame arrive
    ''' before ReadExisting takes what has been buffered.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Thread.Sleep(100)
        Dim sp As SerialPort = CType(sender, SerialPort)
        If sp.IsOpen Then
            recibido &= sp.ReadExisting()
            ' A frame that has its STX but not yet its ETX waits for the next read.
            If recibido.Contains(Chr(2)) AndAlso Not recibido.Contains(Chr(3)) Then Exit Sub
            ' The whole buffer is processed as one message and cleared, so the next event starts a
            ' new message.
            Dim mensaje As String = recibido
            recibido = ""

            ' A message that is only ACK, or that contains ACK, sets Acknowledge;
            ' NegativeAcknowledge needs a message that is exactly NAK.
            Select Case mensaje
                Case Chr(6)
                    respuesta = True
                    confirmacion = TwoStepProtocol.Acknowledge

                Case Else
                    If mensaje.Contains(Chr(6)) Then
                        confirmacion = TwoStepProtocol.Acknowledge

                    End If
                    If mensaje = Chr(21) Then confirmacion = TwoStepProtocol.NegativeAcknowledge
            End Select

            'QUITAR STX Y ETX
            Dim reeplazado As String = mensaje
            ' Example: STX "0210|00|…" ETX LRC becomes "0210|00|…"; the cut at the first ETX drops
            ' the LRC byte, and any STX or ETX left over is removed.
            If reeplazado.Contains(Chr(2)) Then
                If reeplazado.Contains(Chr(3)) Then
                    ' This holds the index of the first ETX. Everything from there on,
                    ' including the LRC byte, is cut. An ETX at index 0 is not cut.
                    Dim posEtx As Integer = -1
                    For i As Integer = 0 To reeplazado.Length - 1
                        If reeplazado(i) = Chr(3) Then
                            posEtx = i
                            Exit For
                        End If
                    Next
                    If posEtx > 0 Then reeplazado = reeplazado.Substring(0, posEtx)
                End If
                reeplazado = Replace(reeplazado, Chr(2), "")
                reeplazado = Replace(reeplazado, Chr(3), "")
            End If


            ' For a poll request, a bare ACK is the full answer: progress case 10 stops the worker
            ' and closes and disposes the form without showing a result.
            If mensaje = Chr(6) And comando = EnvioReq.Pooling Then
                confirmacion = TwoStepProtocol.Acknowledge
                BackgroundWorker1.ReportProgress(10)
            End If

            ' Bare ACK or NAK messages end here apart from logging; every other message is parsed
            ' and, unless it is intermediate, acknowledged.
            If mensaje <> Chr(6) And mensaje <> Chr(21) Then
                If Not IsNothing(reeplazado) Then
                    If reeplazado.Length > 3 Then
                        Dim datosrecibidos() As String = reeplazado.Split("|"c)
                        ' The first field is compared without a leading ACK; the branch below also
                        ' removes it before reading the code.
                        If datosrecibidos(0).Replace(Chr(6), "").Trim = "0900" Then
                            ' Intermediate step message: the code goes to progress case 8 for
                            ' display. Returning here means no ACK is sent, nothing is logged
                            ' under "RECIBO" and the form stays open.
                            intermedio = datosrecibidos(1).Trim
                            BackgroundWorker1.ReportProgress(8)
                            Log(dirdellog, String.Format("MENSAJES INTERMEDIOS – ‘{0}’", mensaje), String.Empty, False, MessageBoxIcon.Information, "Cuadro de Mensaje")
                            Exit Sub
                        Else
                            ' Replies need at least four fields, and only the listed response
                            ' command codes are read.
                            If datosrecibidos.Length >= 4 Then
                                datosrecibidos(0) = datosrecibidos(0).Replace(Chr(6), "")
                                Select Case datosrecibidos(0)
                                    Case "1210", "0210", "0710", "0260", "0261", "0510", "0810"
                                        ' A non-numeric code field leaves dicdatos unchanged, so
                                        ' the check further down later records 100.
                                        If IsNumeric(datosrecibidos(1).Trim) Then
                                            Dim codrpt As Integer = CInt(datosrecibidos(1).Trim)
                                            codmsg = codrpt
                                            dicdatos("Comando") = datosrecibidos(0).Trim
                                            ' The Integer is stored as text, so code 0 becomes "0"
                                            ' and the progress handler can test it against "".
                                            dicdatos("CodigoRespuesta") = codrpt

                                            If codrpt = 0 Then
                                                ' After the "inicio" insert, terminal field k sits
                                                ' at index k+1. CrearArchivoPago therefore reads
                                                ' terminal fields 3 and 10 as indexes 4 and 11.
                                                If datosrecibidos.Length >= 20 Then
                                                    aprobado = 1
                                                    respdatos = datosrecibidos.ToList
                                                    respdatos.Insert(0, "inicio")
                                                    CrearArchivoPago(respdatos)

                                                End If
                                            End If
                                            ' Invoke runs doProcess on the UI thread and blocks
                                            ' this thread until it has finished.
                                            Me.Invoke(New EventHandler(AddressOf doProcess))

                                        End If

                                    Case Else

                                End Select
                            End If
                        End If

                    End If
                End If
                ' Acknowledges every framed message that got this far, whether or not its code was
                ' recognised.
                EnviarDatos(Chr(6))

                If Not IsNothing(reeplazado) Then
                    If reeplazado.Length > 3 Then

                        ' A message longer than three characters that recorded no code is reported
                        ' as 100, "IMPOSIBLE CONECTAR".
                        If dicdatos("CodigoRespuesta") = "" Then dicdatos("CodigoRespuesta") = CStr(100)

                        ' ReportProgress(5) makes the UI show the result and close the form. An
                        ' exception here is shown to the user and the form is closed directly.
                        Try
                            If BackgroundWorker1.WorkerSupportsCancellation Then
                                BackgroundWorker1.ReportProgress(5)
                            Else
                                BackgroundWorker1.ReportProgress(5)
                            End If

                        Catch ex As Exception
                            MdlVariables.Alerta_Msgbox(ex.Message, "Alerta")
                            Me.Close()
                        End Try

                    End If
                End If
            End If


            ' The raw message is logged, framing bytes included.
            Log(dirdellog, String.Format("RECIBO – ‘{0}’", mensaje), String.Empty, False, MessageBoxIcon.Information, "Cuadro de Mensaje")

        End If


    End Sub

    ''' <summary>
    ''' Saves the approved reply as a pipe-joined text file under "tbk" in the startup folder and
    ''' passes the same two key values to the parent. Any exception, such as a non-numeric field 11
    ''' or a parent of another type, is logged and the parent is not told.
    ''' </summary>
    Private Sub CrearArchivoPago(respdatos As List(Of String))
        Try
            'SI EL ORIGEN ES 0 NO CREA EL RECIBO
            If ORIGEN <> 1 Then Exit Sub
            Dim directorio As String = Application.StartupPath


            'AQUI CREA EL RECIBO
            directorio = Path.Combine(directorio, "tbk")

            If Not Directory.Exists(directorio) Then
                Directory.CreateDirectory(directorio)
            End If

            ' The "inicio" placeholder is replaced by the payment type, converted to text.
            respdatos(0) = tipopago

            ' Example: index 4 "123456" and index 11 "000045" give "123456_45.txt", because CLng
            ' drops leading zeros. File.Create replaces an existing file of the same name.
            directorio = Path.Combine(directorio, respdatos(4) & "_" & CLng(respdatos(11)) & ".txt")
            Dim fs As FileStream = File.Create(directorio)
            Dim info As Byte() = New UTF8Encoding(True).GetBytes(Join(respdatos.ToArray, "|"))
            fs.Write(info, 0, info.Length)
            fs.Close()

            DirectCast(formulariopadre, FrmIngresoBoleta).AgregarTbk(respdatos(4), CLng(respdatos(11)))

        Catch ex As Exception
            Log(dirdellog, String.Format("RECIBO – ‘{0}’", ex.Message), String.Empty, False, MessageBoxIcon.Information, "Cuadro de Mensaje")
        End Try
       
    End Sub

    ''' <summary>
    ''' Turns each character into one ASCII byte; characters outside ASCII become "?". If the port
    ''' is closed and cannot be reopened, nothing is sent or logged as sent.
    ''' </summary>
    Private Sub EnviarDatos(COMMANDO As String)
        'En esta funcion es la que envia los datos.
        Dim mydata(COMMANDO.Length - 1) As Byte
        For i As Integer = 0 To COMMANDO.Length - 1 ' dividimos la cadena en bytes 
            mydata(i) = System.Text.Encoding.ASCII.GetBytes(COMMANDO.Substring(i, 1))(0)
        Next

        ' Reopens the port if it was closed, for example after a failed start; if Open fails
        ' here, the error is logged and nothing is written.
        If Not SerialPort1.IsOpen Then
            Try
                SerialPort1.Open()
            Catch ex As Exception
                Log(dirdellog, String.Format("Error – ‘{0}’", NameOf(EnviarDatos)) & ex.Message, ex.StackTrace, False, MessageBoxIcon.Exclamation, "Error")
            End Try
        End If
        If SerialPort1.IsOpen Then
            SerialPort1.Write(mydata, 0, mydata.Length)
            Log(dirdellog, String.Format("ENVIO – ‘{0}’", COMMANDO), String.Empty, False, MessageBoxIcon.Information, "Cuadro de Mensaje")

        End If

    End Sub

    ''' <summary>
    ''' XOR of every byte of the text. Envio passes the command plus ETX but not STX. Example:
    ''' "0100" plus ETX gives 0x30^0x31^0x30^0x30^0x03 = 0x02.
    ''' </summary>
    Public Shared Function CalculateLRC(ByVal toEncode As String) As Char
        Dim b As Byte() = Encoding.ASCII.GetBytes(toEncode)
        Dim lrc As Byte = 0
        For i As Integer = 0 To b.Length - 1
            lrc = lrc Xor b(i)
        Next
        Return Convert.ToChar(lrc)
    End Function

    Private Sub SerialPort1_ErrorReceived(sender As Object, e As SerialErrorReceivedEventArgs) Handles SerialPort1.ErrorReceived
        Dim str As String = e.EventType.ToString()

    End Sub

    Private Sub SerialPort1_PinChanged(sender As Object, e As SerialPinChangedEventArgs) Handles SerialPort1.PinChanged
        Dim str As String = e.EventType.ToString()

    End Sub

#End Region

    ''' <summary>
    ''' ASCII control byte values used in framing; Timeout = 0 is not a byte on the wire, only a
    ''' marker set by EnvioTR.
    ''' </summary>
    Friend Enum TwoStepProtocol

        Timeout = 0

        StartOfText = &H2

        EndOfText = &H3

        EndOfTransmission = &H4

        Enquiry = &H5

        Acknowledge = &H6

        NegativeAcknowledge = &H15

    End Enum

    ''' <summary>
    ''' These values are what callers store in comando.
    ''' </summary>
    Friend Enum EnvioReq
        Venta = 1
        UltimaVenta = 2
        Anulacion = 3
        Cierre = 4
        VDetalle = 5
        Totales = 6
        CargaLLaves = 7
        Pooling = 8
        CambioModo = 9
    End Enum

    ''' <summary>
    ''' Builds a pipe-separated command in which each Nothing becomes an empty field. Example: Venta
    ''' with Monto "15000" gives "0200|15000|0|||1|". The frame is STX, command, ETX, then the LRC
    ''' of command plus ETX. A req outside EnvioReq leaves the command empty, but the frame is still
    ''' sent.
    ''' </summary>
    Private Sub Envio(req As Integer, parametros As Dictionary(Of String, String))
        Dim buffer As New Text.StringBuilder
        Dim etx As String = Chr(3)
        Dim LRC As String

        Dim COMMANDO As String = ""
        Select Case req
            Case EnvioReq.Pooling
                COMMANDO = "0100"

            Case EnvioReq.UltimaVenta
                COMMANDO = "0250|0"

            Case EnvioReq.Venta
                COMMANDO = Join({"0200", parametros("Monto"), "0", "", "", 1, Nothing}, "|").ToString

            Case EnvioReq.Anulacion
                COMMANDO = Join({"1200", parametros("IdCorrelativo"), Nothing}, "|").ToString

            Case EnvioReq.Cierre
                COMMANDO = Join({"0500", Nothing, Nothing}, "|").ToString

            Case EnvioReq.VDetalle
                COMMANDO = Join({"0260", Nothing, "1", Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing}, "|").ToString

            Case EnvioReq.Totales
                COMMANDO = Join({"0700", Nothing, Nothing}, "|").ToString

            Case EnvioReq.CambioModo
                COMMANDO = Join({"0300", Nothing, Nothing}, "|").ToString

            Case EnvioReq.CargaLLaves
                COMMANDO = Join({"0800", Nothing, Nothing}, "|").ToString

        End Select

        buffer.Append(COMMANDO)
        buffer.Append(etx)
        LRC = CalculateLRC(buffer.ToString())

        buffer.Append(LRC)
        buffer.Insert(0, Chr(2))

        ' ETX is always appended, so the buffer is never empty here.
        If buffer.Length > 0 Then
            EnvioTR(buffer.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Called through Invoke from DataReceived; codes that are not in dicmensajes add no line. The
    ''' round trip through UTC gives local time.
    ''' </summary>
    Private Sub doProcess()
        If dicmensajes.ContainsKey(codmsg) Then
            TxtMensajes.AppendText(Now.ToUniversalTime.ToLocalTime & "-> " & dicmensajes(codmsg).Trim & vbNewLine)

        End If
    End Sub


    ''' <summary>
    ''' Reports progress 1 every 100 ms until cancelled or until the form is disposed. This keeps
    ''' the worker running, so other code can send progress codes through it.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        While True
            If BackgroundWorker1.CancellationPending Then Exit While
            If IsDisposed Then Exit While

            BackgroundWorker1.ReportProgress(1)

            Thread.Sleep(100)

        End While
    End Sub
    ''' <summary>
    ''' Runs on the UI thread and acts on the progress code: 1 pumps messages, 2–4 append to the
    ''' text boxes, 5 shows the result and closes, 6 logs, 8 shows an intermediate step, 10 closes
    ''' after a poll. Once cancellation is pending, every later report is ignored.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

        If BackgroundWorker1.CancellationPending Then Exit Sub
        If e.ProgressPercentage = 1 Then

            Application.DoEvents()

        End If

        If e.ProgressPercentage = 2 Then
            TxtEnviados.AppendText(Now.ToUniversalTime.ToLocalTime & "->" & logstrenvio & vbNewLine)
        End If

        If e.ProgressPercentage = 3 Then
            TxtRecibidos.AppendText(Now.ToUniversalTime.ToLocalTime & "->" & logstr & vbNewLine)
        End If

        If e.ProgressPercentage = 4 Then
            TxtOtros.AppendText(logstr)
        End If

        If e.ProgressPercentage = 5 Then
            ProgressBarX1.Value = ProgressBarX1.Maximum
            ProgressBarX1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Standard

            Label2.Visible = False
            DateTimeInput1.Visible = False


            Label3.Text = ""
            ' Nothing is shown unless a command or code has been recorded.
            If dicdatos("Comando") <> "" OrElse dicdatos("CodigoRespuesta") <> "" Then
                Dim coderrat As String = ""
                If dicdatos("CodigoRespuesta") <> "" Then coderrat = dicdatos("CodigoRespuesta")

                If dicmensajes.ContainsKey(CInt(coderrat)) Then
                    ' A non-zero code shows its text in upper case, in red for 7 ("Transacción
                    ' Cancelada desde el POS"). Code 0 shows a text chosen by the request type.
                    If coderrat <> 0 Then
                        If coderrat = 7 Then Label3.ForeColor = System.Drawing.Color.Red
                        Label3.Text = dicmensajes(CInt(coderrat)).ToString.ToUpper
                    Else
                        Select Case comando
                            Case EnvioReq.Venta
                                Label3.Text = "APROBADO"
                            Case EnvioReq.UltimaVenta, EnvioReq.Totales, EnvioReq.CargaLLaves
                                Label3.Text = "COMPLETADO CORRECTAMENTE"
                            Case Else
                                Label3.Text = dicmensajes(CInt(coderrat)).ToString.ToUpper
                        End Select

                    End If

                End If
            End If

            Application.DoEvents()

            ' Sleeping on the UI thread keeps the result on screen for two seconds, during which
            ' the window does not respond.
            Thread.Sleep(2000)

            BackgroundWorker1.CancelAsync()

            Application.DoEvents()

            Me.Hide()
            Me.Close()

        End If

        If e.ProgressPercentage = 6 Then
            Log(dirdellog, String.Format("ERROR – ‘{0}’", logstr), String.Empty, False, MessageBoxIcon.Information, "Cuadro de Mensaje")


        End If
        ' Reached only from a poll request that got a bare ACK.
        If e.ProgressPercentage = 10 Then
            BackgroundWorker1.CancelAsync()
            Application.DoEvents()
            Me.Close()
            Me.Dispose()
        End If

        ' Codes 78–82 get short prompts, other known codes show their dictionary text, and unknown
        ' codes change nothing.
        If e.ProgressPercentage = 8 Then
            If dicmensajes.ContainsKey(CInt(intermedio)) Then
                Select Case intermedio
                    Case 78
                        Label3.Text = "Deslice Tarjeta..."

                    Case 79
                        Label3.Text = "Confirme Monto..."

                    Case 80
                        Label3.Text = "Seleccione Cuotas..."

                    Case 81
                        Label3.Text = "Ingrese Clave..."

                    Case 82
                        Label3.Text = "Enviando a Transbank..."

                    Case Else
                        Label3.Text = dicmensajes(CInt(intermedio))
                End Select
            End If
            If dicmensajes.ContainsKey(CInt(intermedio)) Then Log(dirdellog, String.Format("ERROR – ‘{0}’", dicmensajes(CInt(intermedio))), String.Empty, False, MessageBoxIcon.Information, "Cuadro de Mensaje")


        End If

    End Sub
   
    ''' <summary>
    ''' Ticks once a second from the moment the form is shown; the handler lowers the countdown that
    ''' EnvioTR watches.
    ''' </summary>
    Private Sub BackgroundWorker2_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker2.DoWork
        While True
            If IsDisposed Then Exit Sub
            BackgroundWorker2.ReportProgress(0)
            Thread.Sleep(1000)
        End While
    End Sub
    Private Sub BackgroundWorker2_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BackgroundWorker2.ProgressChanged

        ' Starting from 0:00:30, 30 ticks reach 0:00:00; one more tick moves to 23:59:59 on the
        ' day before.
        DateTimeInput1.Value = DateTimeInput1.Value.AddSeconds(-1)

    End Sub


    ''' <summary>
    ''' Sends a bare ACK byte by hand.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        EnviarDatos(Chr(6))
    End Sub

    ''' <summary>
    ''' Sends a bare NAK byte (21) by hand.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        EnviarDatos(Chr(21))
    End Sub


#Region "LOG"
    ''' <summary>
    ''' SOBRECARGA - ESCRITURA DE UN LOG EN UN ARCHIVO (Y/O MUESTRA DE UN MSGBOX).
    ''' </summary>
    ''' <param name="sPathName">Ruta donde se guardará el log.</param>
    ''' <param name="sMsg">Mensaje de error. Ej: "Error - 'getValor'.</param>
    ''' <param name="sMsg2">Mensaje 2. Ej: "Valor que apunta a Nothing".</param>
    ''' <param name="MostrarMsgBox">True ? muestra un msgbox del error ; False ? no se visualiza el msgbox.</param>
    ''' <param name="TipoDeMsgBox">Tipo de msgbox: Critical, Exclamation, Information, etc.</param>
    ''' <param name="titulo">Título del error. Ej: "Error".</param>
    ''' <param name="info_error">True ? guarda toda la lista de información detallada del error ; False ? sólo el error.</param>
    Public Sub Log(sPathName As String, 'Ruta donde se guardará el registro (log).
                   sMsg As String, 'Mensaje de error. Ej: "Error - 'getValor'.
                   Optional sMsg2 As String = Nothing, 'Mensaje 2. Ej: "Valor que apunta a Nothing".
                   Optional MostrarMsgBox As Boolean = False, 'True ? muestra un msgbox del error ; False ? no se visualiza el msgbox.
                   Optional TipoDeMsgBox As MessageBoxIcon = MessageBoxIcon.Information, 'Tipo de msgbox: Critical, Exclamation, Information, etc.
                   Optional titulo As String = "Cuadro de Mensaje", 'Título del error. Ej: "Error".
                   Optional info_error As Boolean = True) 'True ? guarda toda la lista de información detallada del error ; False ? sólo el error.

        ' Writing is delegated to ErrorLog with only the path and the two messages.
        ErrorLog(sPathName, sMsg, sMsg2)

    End Sub

    ''' <summary>
    ''' Error log
    ''' </summary>
    ''' <param name="sPathName">Ruta donde se guardará el log.</param>
    ''' <param name="sErrMsg1">Mensaje de error. Ej: "Error - 'function_test'.</param>
    ''' <param name="sErrMsg2">Mensaje 2. Ej: "Object not set to instance of objetct"</param>
    Public Sub ErrorLog(sPathName As String, sErrMsg1 As String, Optional ByVal sErrMsg2 As String = Nothing)

        ' sPathName is created as a folder, and the file inside it is named from the short date
        ' with "/" replaced by "-", so each day gets its own file. Any exception is swallowed, so
        ' logging never interrupts the caller.
        Try

            ' Fichero y directorio destino del log.
            If Not IO.Directory.Exists(sPathName) Then
                IO.Directory.CreateDirectory(sPathName)
            End If

            ' Fecha y Hora
            sErrorTime = Date.Now.ToShortDateString().ToString.Replace("/", "")
            sLogFormat = Date.Now.ToShortDateString().ToString.Replace("-", "/") + " " + Date.Now.ToLongTimeString.ToString + " ==> "

            Dim nombre_del_log As String = "T_Log_" & Date.Now.ToShortDateString().ToString.Replace("/", "-") & ".log"
            logfile = Path.Combine(sPathName, nombre_del_log)

            ' True opens the file in append mode, creating it if it does not exist.
            Dim sw As New StreamWriter(logfile, True)
            sw.WriteLine(sLogFormat & sErrMsg1)
            ' In Visual Basic, comparing a String to Nothing treats Nothing as "", so an empty
            ' second message is also skipped.
            If sErrMsg2 <> Nothing Then sw.WriteLine("                        " & sErrMsg2)
            sw.AutoFlush = True
            sw.Flush()
            sw.Close()
            sw.Dispose()

        Catch ex As Exception
            ' Error - No se escribe nada en el log.
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Escape records code 101 ("Cancelado por el Usuario") and starts the same closing path as a
    ''' finished request; the key is then passed on as normal.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Escape
                dicdatos("CodigoRespuesta") = CStr(101)
                BackgroundWorker1.ReportProgress(5)


        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub FrmPtbk_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here makes the IsDisposed checks in both workers and in EnvioTR end their
        ' loops. A dialog is disposed by its caller once ShowDialog returns (Mono throws
        ' ObjectDisposedException from ShowDialog when it is disposed inside it).
        If Not Modal Then Me.Dispose()
    End Sub
End Class
