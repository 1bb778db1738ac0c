Public Class AutoServicioRegistrarVentaInput
    ''' <summary>
    ''' Dim inside a class declares a Private field, so Pedido cannot be reached from outside this
    ''' class.
    ''' </summary>
    Dim Pedido As ClsPedido
End Class
