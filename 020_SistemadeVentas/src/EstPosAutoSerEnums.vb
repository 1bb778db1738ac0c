''' <summary>
''' Holds PosAutoSerEstado, whose six values are numbered by default from 0 for Reposo to 5 for
''' PagoOk.
''' </summary>
Public Module EstPosAutoSerEnums

    Public Enum PosAutoSerEstado
        Reposo
        ErrorLectura
        DetallesPago
        RealizandoPago
        ErrorPago
        PagoOk
    End Enum

End Module
