''' <summary>
''' Friend, so visible only within its assembly, and SinOrigen is 0, the enum's default value.
''' </summary>
Friend Enum OrigenEnum
    SinOrigen
    Cotizaciones
    Pedidos
    Ventas
End Enum
