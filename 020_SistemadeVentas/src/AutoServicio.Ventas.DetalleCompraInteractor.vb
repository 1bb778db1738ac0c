''' <summary>
''' Turns a scanned voucher bar code into the input for the purchase-details step. It extracts the
''' voucher number, loads the order header through the ClsPedido reader on a worker thread, fetches
''' the voucher's lines from the local database, and pairs header and lines. Failures come back as
''' messages in the tuple's second element rather than as exceptions.
''' </summary>
Public Class AutoServicioDetallesCompraInteractor
    Implements IAutoServicioInteractor(Of AutoServicioCapturadoraValeOutput, AutoServicioDetallesCompraInput)

    Private ReadOnly lectorDetalles As AutoServicioDalValeLeerDetalles
    Private ReadOnly lectorEncabezado As ClsPedido

    Public Sub New(lectorDetalles As AutoServicioDalValeLeerDetalles, lectorEncabezado As ClsPedido)
        Me.lectorDetalles = lectorDetalles
        Me.lectorEncabezado = lectorEncabezado
    End Sub

    Public Async Function Procesar(ByVal datos As AutoServicioCapturadoraValeOutput) As Task(Of (AutoServicioDetallesCompraInput, List(Of String))) Implements IAutoServicioInteractor(Of AutoServicioCapturadoraValeOutput, AutoServicioDetallesCompraInput).Procesar

        Dim numeroVale = String.Empty
        Dim resultado = (New AutoServicioDetallesCompraInput(Nothing, Nothing), New List(Of String))
        Try
            ' Characters 3 to 11 hold the voucher number, so "XYZ000012345..." gives "000012345"
            ' and CInt turns it into "12345". A shorter code or a non-numeric slice lands in the
            ' Catch, and no lookup runs.
            numeroVale = CInt(datos.CodigoBarra.Substring(3, 9)).ToString
        Catch ex As Exception
            resultado.Item2.Add("Error al presentar código de barras. " & ex.Message)
        End Try

        If Not resultado.Item2.Any Then
            '1. Lee encabezado de vale.
            Await Task.Run(Sub()
                               Try
                                   lectorEncabezado.coddoc = "2"
                                   lectorEncabezado.numdoc = numeroVale
                                   If (Not lectorEncabezado.Leer()) Then
                                       ' A failed header read only adds a message: the detail
                                       ' lookup below still runs, and the reader is still packed
                                       ' as the header.
                                       resultado.Item2.Add(String.Format("Error al leer nota de pedido ({0}).", numeroVale))
                                   End If
                               Catch ex As Exception
                                   resultado.Item2.Add(String.Format("Error al leer pedidos, {0}", ex.Message))
                               End Try


                           End Sub)

            '2. Leer detalles en BDD local: Objetivo reimprimir el ticket sin necesidad de ir al servidor.
            Dim detallesObtenidos = Await lectorDetalles.IntentarObtenerDetalleVale(39, CInt(numeroVale))

            '3. Generar input de detalles
            resultado.Item1 = New AutoServicioDetallesCompraInput(lectorEncabezado, detallesObtenidos.Item1)
            resultado.Item2.AddRange(detallesObtenidos.Item2)
        End If

        Return Await Task.FromResult(resultado)
    End Function

End Class
