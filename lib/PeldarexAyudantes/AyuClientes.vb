''' <summary>
''' El diálogo de búsqueda de clientes de PrixusAyudantes bajo el nombre con que lo usan otros
''' formularios.
''' </summary>
Public Class AyuClientes
    Inherits PrixusAyudantes.AyuClientes

    Public Sub New(conexion As String, Optional filtro As String = "", Optional tipoBusqueda As enumTipoBusqueda = enumTipoBusqueda.Clientes,
                   Optional codigoInicial As String = "0", Optional propietario As System.Windows.Forms.IWin32Window = Nothing)
        MyBase.New(conexion, filtro, tipoBusqueda, codigoInicial, propietario)
    End Sub

End Class
