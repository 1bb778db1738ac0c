''' <summary>
''' A payment condition of venCondicionPago (codpag). ClsFormaPago already reads it into the
''' same fields (LeeCondicionPago); Leer here is that read.
''' </summary>
Public Class ClsCondicionPago
    Inherits ClsFormaPago

    Public Sub New(ByVal strCon As String)
        MyBase.New(strCon)
    End Sub

    Public Shadows Function Leer() As Boolean
        Return LeeCondicionPago()
    End Function

End Class
