''' <summary>
''' The program's modules, as Articulos passes them to BD.obtenerDatos (its command time-out
''' argument, in seconds: BD's default).
''' </summary>
Public Enum Modulo
    Inventarios = 180
End Enum

''' <summary>
''' The connections UniNeg reads through, passed to BD.obtenerDatos the same way (its time-out
''' argument, in seconds: BD's default).
''' </summary>
Public Enum EnumConexiones
    AdministraElvotro = 180
End Enum
