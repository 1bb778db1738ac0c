''' <summary>
''' Wraps the previous step's TotalAmount in an AutoServicioTransbankInput and returns it with an
''' empty error list; nothing is validated or can fail here.
''' </summary>
Public Class AutoServicioTransbankInteractor
    Implements IAutoServicioInteractor(Of AutoServicioDetalleValeOutput, AutoServicioTransbankInput)

    Public Async Function Procesar(ByVal datosEntrada As AutoServicioDetalleValeOutput) As Task(Of (AutoServicioTransbankInput, List(Of String))) Implements IAutoServicioInteractor(Of AutoServicioDetalleValeOutput, AutoServicioTransbankInput).Procesar
        Return Await Task.FromResult((New AutoServicioTransbankInput(datosEntrada.TotalAmount), New List(Of String)))

    End Function
End Class
