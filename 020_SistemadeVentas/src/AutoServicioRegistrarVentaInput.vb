Public Class AutoServicioRegistrarVentaInput
    ''' <summary>
    ''' The voucher's order that the sale issues.
    ''' </summary>
    Public Pedido As ClsPedido
    ''' <summary>The terminal's reply of the card payment.</summary>
    Public RespuestaTbk As String
End Class
