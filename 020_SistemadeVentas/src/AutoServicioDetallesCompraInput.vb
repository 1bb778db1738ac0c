''' <summary>
''' Bundles an order header with its detail rows in a DataTable, and the constructor stores both
''' references as given without checking them.
''' </summary>
Public Class AutoServicioDetallesCompraInput
    Public Property NotaPedidoEncabezado As ClsPedido
    Public Property NotaPedidoDetalles As DataTable

    Public Sub New(notaPedidoEncabezado As ClsPedido, notaPedidoDetalles As DataTable)
        Me.NotaPedidoEncabezado = notaPedidoEncabezado
        Me.NotaPedidoDetalles = notaPedidoDetalles
    End Sub
End Class
