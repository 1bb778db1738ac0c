''' <summary>
''' Declares no members, so an instance carries no data beyond its type.
''' </summary>
Public Class AutoServicioRegistrarVentaOutput

End Class
