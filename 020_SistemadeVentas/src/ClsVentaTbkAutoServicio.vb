' Runs one card sale on a self-service Transbank terminal over a serial port and reports its
' progress in a label supplied by the caller. The constructor must run first: it creates the
' terminal, subscribes RespuestasTbk to its notifications and starts a timeout-based cancellation
' token. ProcesarVenta then awaits the sale with that token and turns each kind of failure into
' label text. Success is seen only in the event handler, which stores the terminal's response in
' rawResponse. Dispose cancels the token and closes the port.
Imports PosTbkCs.Defaults.Identities
Imports PosTbkCs.Defaults.Enums
Imports PosTbkCs.Defaults.Exceptions
Imports System.IO.Ports
Imports PosTbkCs
Imports System.Threading

Public Class ClsVentaTbkAutoServicio
    Private formIsClosed As Boolean = False
    Private cancellationTokenSource As CancellationTokenSource
    Private cancellationToken As CancellationToken
    Public rawResponse As String = ""
    Private posTbk As PosTbk
    Private amount As Decimal
    Private lblEstado As Label
    Public Sub New(portName As String, timeOut As Integer, amount As Decimal, ByRef lblEstado As Label)
        ' The token cancels itself after timeOut milliseconds, so the same value limits both the
        ' terminal and the whole sale.
        cancellationTokenSource = New CancellationTokenSource(timeOut)
        cancellationToken = cancellationTokenSource.Token
        Me.lblEstado = lblEstado
        posTbk = New PosTbk(portName, TipoEquipoTbk.AutoServicio, timeOut)
        AddHandler posTbk.ResponseChange, AddressOf RespuestasTbk
        Me.amount = amount
    End Sub

    Private Sub RespuestasTbk(sender As Object, e As TbkResponseEventArgs)
        ' Every notification is first shown in capitals with periods removed; a successful one is
        ' then overwritten with APROBADO, and only then does rawResponse receive a result.
        lblEstado.Text = e.ResponseMessage.ToUpper().Replace(".", "")
        If e.Success Then
            Console.WriteLine("Termino proceso desde notificación de evento " + Now.ToLongTimeString())
            lblEstado.Text = "APROBADO"
            rawResponse = e.Response
        End If
        ' Processes pending window messages so the new label text paints while the sale is still
        ' running.
        Application.DoEvents()
    End Sub

    Public Sub Dispose()
        ' Cancels any sale still waiting on the token before the port is closed; posTbk becomes
        ' Nothing, so this object can't run another sale.
        cancellationTokenSource.Cancel()
        rawResponse = ""
        If Not IsNothing(posTbk) Then
            If posTbk.IsOpen Then posTbk.Close()
        End If
        posTbk = Nothing
    End Sub

    Public Async Function ProcesarVenta() As Task
        Dim closeOnError As Boolean = False
        Try
            Await posTbk.Sale(cancellationToken, amount, "777", True, True)
        Catch ex As Exception
            If TypeOf ex Is TransbankTokenCanceledException Then
                Console.WriteLine("La tarea ha sido cancelada. " + ex.Message)
                lblEstado.Text = "Proceso cancelado o el tiempo ha caducado.".ToUpper()
            ElseIf TypeOf ex Is TransbankReadErrorException Then
                Console.WriteLine("Ha ocurrido un error de lectura. ")
                lblEstado.Text = "Fallo de lectura. Cerrando.".ToUpper()
                closeOnError = True
            ElseIf TypeOf ex Is TransbankConnectionErrorException Then
                Console.WriteLine("La comunicación ha fallado. Puede que el dispositivo este desconectado o que el puerto COM sea incorrecto.")
                lblEstado.Text = "Fallo de conexión. Cerrando.".ToUpper()
                closeOnError = True
            Else
                Console.WriteLine("Tbk. Ha ocurrido un error. Por favor, comunique al administrador " + ex.Message)
                lblEstado.Text = "Tbk. Ha ocurrido un error. Por favor, comunique al administrador.".ToUpper()
                closeOnError = True
            End If
        End Try
        ' Read, connection and unknown errors return only after a 2.5-second pause run on a pool
        ' thread, leaving the UI responsive; a cancellation returns at once.
        If closeOnError Then
            Await Task.Run(Sub()
                               Thread.Sleep(2500)
                           End Sub)

        End If
        Console.WriteLine("Termino proceso desde Shown " + Now.ToLongTimeString())
    End Function
End Class
