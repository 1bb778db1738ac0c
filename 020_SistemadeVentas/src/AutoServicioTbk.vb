''' <summary>
''' Runs one card sale on the self-service terminal for the kiosk's payment view: shows the terminal's
''' messages on the given label and leaves the outcome in Estado, Errores and rawResponse.
''' </summary>
Public Class AutoServicioTbk

    Public Enum EstadoTbk
        NINGUNO
        PROCESANDO
        APROBADO
        RECHAZADO
    End Enum

    Public Property Estado As EstadoTbk = EstadoTbk.NINGUNO
    Public Property Errores As New List(Of String)
    Public rawResponse As String = ""

    Private ReadOnly cancellationTokenSource As Threading.CancellationTokenSource
    Private posTbk As PosTbkCs.PosTbk
    Private ReadOnly amount As Decimal
    Private ReadOnly idLocal As String
    Private ReadOnly lblEstado As Label
    Private ultimoMensaje As String = ""

    Public Sub New(portName As String, timeOut As Integer, amount As Decimal, ByRef lblEstado As Label,
                   tipoEquipoTbk As PosTbkCs.Defaults.Enums.TipoEquipoTbk, idLocal As String)
        ' As in ClsVentaTbkAutoServicio, the token runs out timeOut milliseconds after construction.
        cancellationTokenSource = New Threading.CancellationTokenSource(timeOut)
        Me.lblEstado = lblEstado
        Me.amount = amount
        Me.idLocal = idLocal
        posTbk = New PosTbkCs.PosTbk(portName, tipoEquipoTbk, timeOut)
        AddHandler posTbk.ResponseChange, AddressOf RespuestasTbk
    End Sub

    Private Sub RespuestasTbk(sender As Object, e As PosTbkCs.Defaults.Identities.TbkResponseEventArgs)
        ultimoMensaje = e.ResponseMessage
        lblEstado.Text = e.ResponseMessage.ToUpper().Replace(".", "")
        If e.Success Then
            Estado = EstadoTbk.APROBADO
            lblEstado.Text = "APROBADO"
            rawResponse = e.Response
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Cancels any pending sale and closes the port; a second call only cancels again.
    ''' </summary>
    Public Sub Dispose()
        cancellationTokenSource.Cancel()
        If Not IsNothing(posTbk) Then
            If posTbk.IsOpen Then posTbk.Close()
        End If
        posTbk = Nothing
    End Sub

    Public Async Function ProcesarVenta() As Task
        Estado = EstadoTbk.PROCESANDO
        Try
            Await posTbk.Sale(cancellationTokenSource.Token, amount, idLocal, True, True)
            ' The terminal's last answer tells why a sale that ended was not approved.
            If Estado <> EstadoTbk.APROBADO Then Errores.Add(ultimoMensaje)
        Catch ex As PosTbkCs.Defaults.Exceptions.TransbankTokenCanceledException
            Errores.Add("Proceso cancelado o el tiempo ha caducado.")
        Catch ex As PosTbkCs.Defaults.Exceptions.TransbankReadErrorException
            Errores.Add("Fallo de lectura.")
        Catch ex As PosTbkCs.Defaults.Exceptions.TransbankConnectionErrorException
            Errores.Add("Fallo de conexión. Puede que el dispositivo esté desconectado o que el puerto sea incorrecto.")
        Catch ex As Exception
            Errores.Add("Tbk. Ha ocurrido un error. " & ex.Message)
        End Try
        If Estado <> EstadoTbk.APROBADO Then Estado = EstadoTbk.RECHAZADO
    End Function
End Class
