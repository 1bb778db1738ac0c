Imports PrixusUtilesCSharp.PrixusDataAnnotations

Public Class DataAnnotationDecimalValidatorTests

    ' Attributed as in AutoServicioPvtPago.vb.
    Private Class Pago
        <DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
        Public Property monto As Decimal
    End Class

    Private Function Errores(monto As Decimal) As List(Of ValidationResult)
        Dim resultados As New List(Of ValidationResult)
        Dim pago As New Pago With {.monto = monto}
        ' validateAllProperties is True; without it TryValidateObject checks only Required
        ' attributes, and monto would never be validated.
        Validator.TryValidateObject(pago, New ValidationContext(pago), resultados, True)
        Return resultados
    End Function

    <Fact>
    Public Sub ValueWithinPrecisionAndScalePasses()
        ' 14 integer digits is just below 10^(18-4), and 1234 shifted by 10^4 stays whole, so the
        ' value fits.
        Assert.Empty(Errores(12345678901234.1234D))
        Assert.Empty(Errores(-1.5D))
    End Sub

    <Fact>
    Public Sub TooManyDecimalsOrIntegerDigitsFailWithTheMessage()
        ' 1.23456 × 10^4 = 12345.6 is not whole, so there are too many decimals.
        Dim resultados = Errores(1.23456D)
        Assert.Single(resultados)
        ' {0} is filled from the display name, here the property name monto, and {3} with the
        ' value as String.Format prints it.
        Assert.Equal(String.Format("Propiedad monto con el valor {0} no cumple con la escala monto(18,4)", 1.23456D), resultados(0).ErrorMessage)
        Assert.Equal("monto", Assert.Single(resultados(0).MemberNames))
        ' 10^14 is not below the limit 10^(18-4), so one integer digit too many fails.
        Assert.Single(Errores(100000000000000D))
    End Sub

End Class
