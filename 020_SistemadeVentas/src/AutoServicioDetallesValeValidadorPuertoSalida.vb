''' <summary>
''' Checks the voucher detail output and returns a list of error messages, where an empty list means
''' the data passed.
''' </summary>
Public Class AutoServicioDetallesValeValidadorPuertoSalida
    Implements IAutoServicioVistaPuertoSalidaValidador(Of AutoServicioDetalleValeOutput)

    Public Async Function ValidarDatosSalida(datos As IAutoServicioVistaPuertoSalida(Of AutoServicioDetalleValeOutput)) As Task(Of List(Of String)) Implements IAutoServicioVistaPuertoSalidaValidador(Of AutoServicioDetalleValeOutput).ValidarDatosSalida
        Dim respuesta As New List(Of String)

        If IsNothing(datos.DatosSalida) _
                OrElse IsNothing(datos.DatosSalida.TotalAmount) Then
            respuesta.Add("Error. Datos de salida vista detalles vacios.")
        Else
            ' Rejects less than 50, including zero and negative amounts.
            If datos.DatosSalida.TotalAmount < 50 Then
                ' For example, an amount of 49.99 adds this message, and exactly 50 passes.
                respuesta.Add("Error. Monto menor a 50 pesos. NO permitido por Transbank.")
            End If

        End If

        ' Task.FromResult wraps the finished list, so awaiting it completes at once with no
        ' further asynchronous work.
        Return Await Task.FromResult(respuesta)
    End Function
End Class
