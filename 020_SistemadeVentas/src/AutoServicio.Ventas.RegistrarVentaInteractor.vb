Partial Public Class AutoServicioRegistrarVentaInteractor
    Implements IAutoServicioInteractor(Of AutoServicioRegistrarVentaInput, AutoServicioRegistrarVentaOutput)

    Public Async Function Procesar(ByVal datosEntrada As AutoServicioRegistrarVentaInput) As Task(Of (AutoServicioRegistrarVentaOutput, List(Of String))) Implements IAutoServicioInteractor(Of AutoServicioRegistrarVentaInput, AutoServicioRegistrarVentaOutput).Procesar
        Return Await Task.FromResult((New AutoServicioRegistrarVentaOutput, New List(Of String)))
    End Function

    Private Sub GuardarEncabezado(ByVal pedido As ClsPedido)

    End Sub

End Class
