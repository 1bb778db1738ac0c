''' <summary>
''' Holds the voucher total, which the detail validator checks against the minimum amount of 50.
''' </summary>
Public Class AutoServicioDetalleValeOutput
    Public Property TotalAmount As Decimal

    Public Sub New(totalAmount As Decimal)
        Me.TotalAmount = totalAmount
    End Sub
End Class
