' Runs a card sale on a payment terminal over a serial port as a modal dialog and returns the
' terminal's raw response text. The constructor builds the terminal client with the same 150,000
' ms limit as a shared cancellation token and subscribes to its response events. When the form is
' shown it starts an elapsed-time clock and awaits the sale. Response events update the status
' label and keep the raw response on success. Every close path cancels the token and closes the
' port, and the overloaded ShowDialog hands back the kept response.
Imports System.Threading
Imports PosTbkCs

Public Class FrmTbkVenta

    Private formIsClosed As Boolean = False
    ''' <summary>
    ''' The source cancels itself after 150,000 ms. Its token reaches both the sale and the clock
    ''' task, so either a timeout or closing the window stops them.
    ''' </summary>
    Dim cancellationTokenSource As New CancellationTokenSource(150.0 * 1000) 'Tiempo de espera 2,5 min
    Dim cancellationToken As CancellationToken
    Private rawResponse As String
    Private posTbk As PosTbk

    Private amount As Decimal
    Sub New(ByVal portName As String, ByVal amount As Decimal, tipoEquipoTbk As Defaults.Enums.TipoEquipoTbk)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        cancellationToken = cancellationTokenSource.Token()
        posTbk = New PosTbk(portName, tipoEquipoTbk, 150.0 * 1000) 'Es el mismo tiempo de espera del cancellationToken
        AddHandler posTbk.ResponseChange, AddressOf RespuestasTbk

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.amount = amount
        lblMontoVenta.Text = "REALIZANDO VENTA POR $ " & amount.ToString("N2")
    End Sub

    ''' <summary>
    ''' Blocks until the form closes. It returns an empty string rather than Nothing when no
    ''' successful response was received.
    ''' </summary>
    Public Overloads Function ShowDialog() As String
        MyBase.ShowDialog()
        If IsNothing(rawResponse) Then
            rawResponse = ""
        End If
        Return rawResponse
    End Function

    ''' <summary>
    ''' Every message is shown in upper case, but only successful responses are stored, so a later
    ''' success overwrites an earlier one.
    ''' </summary>
    Private Sub RespuestasTbk(sender As Object, e As Defaults.Identities.TbkResponseEventArgs)
        lblEstado.Text = e.ResponseMessage.ToUpper

        If e.Success Then
            System.Console.WriteLine("Termino proceso desde notificación de evento " & Now.ToLongTimeString)
            rawResponse = e.Response
        End If
    End Sub

    ''' <summary>
    ''' Runs both when Shown finishes and on a forced close. Setting formIsClosed ends the clock
    ''' loop, and posTbk is cleared after the port is closed.
    ''' </summary>
    Private Sub FrmTbkVenta_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        formIsClosed = True
        lblEstado.Text = "Cancelando".ToUpper
        cancellationTokenSource.Cancel()
        If Not IsNothing(posTbk) Then
            If posTbk.IsOpen Then posTbk.Close()
        End If
        posTbk = Nothing
    End Sub

    ''' <summary>
    ''' Escape only closes after the user confirms, with No as the default button. The key is still
    ''' passed on to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            Dim mensaje As String = "Está operación solo debe ser usada en caso de que cancelando desde el dispositivo Transbank, la ventana no se cierre automáticamente. ¿Deseas forzar el cierre de la ventana?"
            If MessageBox.Show(mensaje, "Asistente Transbank", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                Me.Close()
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Created but not started here; FrmTbkVenta_Shown starts it.
    ''' </summary>
    Dim RefreshTimeTask As Task = New Task(
        Sub()
            ' Used only as a midnight base so the elapsed time formats as minutes and seconds; 75
            ' seconds shows "01:15".
            Dim FirstTime As DateTime = #08/17/2021#
            Dim sw As Stopwatch = New Stopwatch
            Try
                sw.Start()
                Do Until formIsClosed
                    ' Invoke moves the update onto the UI thread. If the form is already gone it
                    ' throws, and the catch below ends the loop.
                    Me.Invoke(Sub() Me.txtTiempoTranscurrido.Text = (FirstTime + sw.Elapsed).ToString("mm:ss"))
                    Thread.Sleep(1000)
                Loop
            Catch ex As Exception
                Console.WriteLine("RefreshTimeTask(100): " & ex.Message)
            Finally
                If sw.IsRunning Then sw.Stop()
                sw = Nothing
            End Try
        End Sub, cancellationToken)

    Private Async Sub FrmTbkVenta_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim isTask As Boolean = False
        Dim ex1 As Exception
        Try
            RefreshTimeTask.Start()
            Await posTbk.Sale(cancellationToken, amount, "0", False, True)
        Catch ex As Exception
            ex1 = ex
            If TypeOf (ex1) Is Defaults.Exceptions.TransbankTokenCanceledException Then
                Console.WriteLine("La tarea ha sido cancelada. " & ex.Message)
                lblEstado.Text = "Proceso cancelado.".ToUpper
            ElseIf TypeOf (ex1) Is Defaults.Exceptions.TransbankReadErrorException Then
                Console.WriteLine("Ha ocurrido un error de lectura. ")
                lblEstado.Text = "Fallo de lectura. Cerrando.".ToUpper
                isTask = True
            ElseIf TypeOf (ex1) Is Defaults.Exceptions.TransbankConnectionErrorException Then
                Console.WriteLine("La comunicación ha fallado. Puede que el dispositivo este desconectado o que el puerto COM sea incorrecto.")
                lblEstado.Text = "Fallo de conexión. Cerrando.".ToUpper
                isTask = True
            Else
                Console.WriteLine("Tbk. Ha ocurrido un error. Por favor, comunique al administrador " & ex.Message)
                lblEstado.Text = "Tbk. Ha ocurrido un error. Por favor, comunique al administrador.".ToUpper
                isTask = True
            End If
        End Try
        ' After a read, connection or other error, the status stays visible for 2.5 seconds before
        ' closing. A cancellation or a finished sale closes at once.
        If isTask Then
            Await Task.Run(
                Sub()
                    Thread.Sleep(2500)
                End Sub)
        End If
        Console.WriteLine("Termino proceso desde Shown " & Now.ToLongTimeString)
        Me.Close()
    End Sub
End Class
