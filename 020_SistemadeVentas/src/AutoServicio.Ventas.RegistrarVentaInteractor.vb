Partial Public Class AutoServicioRegistrarVentaInteractor
    Implements IAutoServicioInteractor(Of AutoServicioRegistrarVentaInput, AutoServicioRegistrarVentaOutput)

    Private Sub GuardarEncabezado(ByVal pedido As ClsPedido)

    End Sub

End Class
