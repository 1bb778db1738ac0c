Imports ZalvoFen.Cliente
Imports ZalvoFen.Configuracion
Imports ZalvoFen.Modelos
Imports ZalvoFen.Utilidades

Namespace Global.ObleVo.Modelo

    ''' <summary>
    ''' Sends one Klap operation for the terminal (tipoTransaccion 1 = venta, 2 = anulación), follows
    ''' it through the transaction trace and closes with OK once Klap has answered. GetResponse gives
    ''' the result in the callback's form: Estado 1 is approved. The transaction id is
    ''' origen-idSucursal-idCaja, the form KlapVouchersReports and FrmKlapConf split.
    ''' idContrato, idEmpresa, idUsuario, copias, rutCliente, nombreCliente and glosa are not sent to Klap.
    ''' </summary>
    Public Class Klap
        ''' <summary>
        ''' Each field is set once in the constructor and only read by EjecutarAsync when it builds
        ''' the request and prefills the answer.
        ''' </summary>
        Private ReadOnly _tipoTransaccion As Integer
        Private ReadOnly _origen As Integer
        Private ReadOnly _monto As Long
        Private ReadOnly _idTerminal As String
        Private ReadOnly _supplierKey As String
        Private ReadOnly _idTransaccion As String
        Private ReadOnly _idMetodoPago As Integer
        Private ReadOnly _cuotas As Integer
        Private ReadOnly _codeMc As String
        Private ReadOnly _codeAuthorization As String
        ''' <summary>
        ''' Stays Nothing until Klap_Shown stores EjecutarAsync's result, just before the dialog
        ''' closes with OK.
        ''' </summary>
        Private _response As KlapCallbackPayload

        Public Sub New(tipoTransaccion As Integer, origen As Integer, monto As Long, idTerminal As String, supplierKey As String,
                       idSucursal As String, idCaja As String, strCon As String, token As String, idContrato As Integer,
                       idEmpresa As Integer, idMetodoPago As Integer, cuotas As Integer, ambiente As Integer, idUsuario As Integer,
                       codeMc As String, codeAuthorization As String, copias As Integer, rutCliente As String,
                       nombreCliente As String, glosa As String)
            InitializeComponent()
            _tipoTransaccion = tipoTransaccion
            _origen = origen
            _monto = monto
            _idTerminal = idTerminal
            _supplierKey = supplierKey
            ' For example, origen 3, idSucursal "01" and idCaja "2" give "3-01-2". The same id is
            ' sent with the operation and then used to read the trace.
            _idTransaccion = $"{origen}-{idSucursal}-{idCaja}"
            _idMetodoPago = idMetodoPago
            _cuotas = cuotas
            _codeMc = codeMc
            _codeAuthorization = codeAuthorization

            ' KlapConfig.Instance is shared, so these values also hold for every later KlapClient
            ' built from it, including the one EjecutarAsync creates.
            With KlapConfig.Instance
                .ConnectionString = strCon
                .Token = token
                .SupplierKey = supplierKey
                .DefaultOrigin = origen
                .Environment = ambiente
            End With
            ' Runs after Environment is set, so a BaseUrl found in appsettings.json overrides the
            ' address KlapConfig had.
            LoadBaseUrl(ambiente)

            lblTitulo.Text = If(tipoTransaccion = 2, "KLAP - Anulación", "KLAP - Venta")
            lblMonto.Text = $"Transacción {_idTransaccion}   Monto: ${monto}"
        End Sub

        ''' <summary>
        ''' Resultado de la operación; Nothing hasta que Klap responde.
        ''' </summary>
        Public Function GetResponse() As KlapCallbackPayload
            Return _response
        End Function

        ''' <summary>
        ''' KLAP.API.BaseUrlQA (ambiente 0) or BaseUrlProduction of the appsettings.json beside the
        ''' program; without it KlapConfig keeps its address.
        ''' </summary>
        Private Sub LoadBaseUrl(ambiente As Integer)
            Dim path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "appsettings.json")
            If Not IO.File.Exists(path) Then Return
            ' When the key is absent, SelectToken gives Nothing and ?. keeps it Nothing, so the
            ' check below keeps the current URL. JObject.Parse throws on malformed JSON, and that
            ' exception leaves the constructor.
            Dim url = Newtonsoft.Json.Linq.JObject.Parse(IO.File.ReadAllText(path)).SelectToken(
                If(ambiente = 0, "KLAP.API.BaseUrlQA", "KLAP.API.BaseUrlProduction"))?.ToString()
            If Not String.IsNullOrWhiteSpace(url) Then KlapConfig.Instance.BaseUrl = url
        End Sub

        ''' <summary>
        ''' Runs when the form is first shown. The operation is awaited and only then is the dialog
        ''' closed, so the caller's ShowDialog returns after Klap has answered or the polling has
        ''' ended.
        ''' </summary>
        Private Async Sub Klap_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
            Dim result = Await EjecutarAsync()
            ' If the form was closed and disposed during the await, its state and DialogResult are
            ' left alone.
            If IsDisposed Then Return
            _response = result
            ' Setting DialogResult closes the modal form, after which the caller reads
            ' GetResponse.
            DialogResult = DialogResult.OK
        End Sub

        ''' <summary>
        ''' Sends the operation, then reads the trace until it shows this request, at most
        ''' TraceMaxRetries times, TracePollingIntervalMs apart.
        ''' </summary>
        Private Async Function EjecutarAsync() As Task(Of KlapCallbackPayload)
            Dim client As New KlapClient(KlapConfig.Instance)
            ' Prefilled with the request's data, so even a failed send returns the id, amount and
            ' terminal. Estado keeps its default, which is not 1 (approved).
            Dim respuesta As New KlapCallbackPayload With {
                .IdTransaccion = _idTransaccion, .Origen = _origen, .IdTerminal = _idTerminal, .Monto = _monto,
                .MetodoPago = _idMetodoPago, .Cuotas = _cuotas, .TransactionType = _tipoTransaccion}

            Dim idRequest As Long
            ' Only tipoTransaccion 2 annuls, using the original payment's codeMc and
            ' codeAuthorization. Any other value sends a sale.
            If _tipoTransaccion = 2 Then
                Dim anulacion = Await client.CreateAnnulmentAsync(_origen, _idTransaccion, _monto, _idTerminal, _supplierKey, _codeMc, _codeAuthorization)
                ' Mensaje takes the error text before Success is checked, so a failed send returns
                ' with that message and no Estado.
                respuesta.Mensaje = anulacion.ErrorMessage
                If Not anulacion.Success Then Return respuesta
                ' This request id is what the trace must echo before its result is taken as this
                ' operation's.
                idRequest = anulacion.Response.IdTransactionRequest
            Else
                Dim pago = Await client.CreatePaymentAsync(_origen, _idTransaccion, _monto, _idTerminal, _supplierKey, _idMetodoPago, _cuotas)
                respuesta.Mensaje = pago.ErrorMessage
                If Not pago.Success Then Return respuesta
                idRequest = pago.Response.IdTransactionRequest
            End If
            KlapLogger.LogInfo($"Klap tipo {_tipoTransaccion} enviado: {_idTransaccion}, request {idRequest}")
            lblEstado.Text = "Esperando respuesta de Klap..."

            ' With TraceMaxRetries 10 and TracePollingIntervalMs 3000, the wait lasts about 30 s
            ' plus the time of the calls. With 0 or less, the loop never runs and the timeout
            ' message is returned.
            For intento As Integer = 1 To KlapConfig.Instance.TraceMaxRetries
                Dim traza = Await client.GetTransactionTraceAsync(_idTransaccion)
                ' The trace is looked up by the transaction id, which repeats for every operation
                ' of this origin, branch and till, so it can still show an earlier request.
                ' Matching IdTransactionRequest avoids that. A missing Response or Transaction
                ' makes the comparison Nothing, which If treats as False.
                If traza.Success AndAlso traza.Response?.Transaction?.IdTransactionRequest = idRequest Then
                    respuesta.Estado = traza.Response.Transaction.Status
                    respuesta.Mensaje = traza.Response.Transaction.Message
                    ' ExtraData may be absent, and then the three codes stay Nothing.
                    respuesta.CodigoMulticaja = traza.Response.ExtraData?.CodeMc
                    respuesta.CodigoAutorizacion = traza.Response.ExtraData?.CodeAuthorization
                    respuesta.UltimosDigitos = traza.Response.ExtraData?.LastDigits
                    Return respuesta
                End If
                ' The wait also follows the last failed attempt, before the loop ends.
                Await Task.Delay(KlapConfig.Instance.TracePollingIntervalMs)
            Next
            ' Estado is still unset, so the caller sees the operation as not approved.
            respuesta.Mensaje = "Klap no respondió la transacción"
            Return respuesta
        End Function
    End Class

End Namespace
