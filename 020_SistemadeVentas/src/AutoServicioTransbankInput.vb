''' <summary>
''' Carries the amount for a card payment request, stored as given.
''' </summary>
Public Class AutoServicioTransbankInput
    Public Property Amount As Decimal

    Public Sub New(amount As Decimal)
        Me.Amount = amount
    End Sub
End Class
