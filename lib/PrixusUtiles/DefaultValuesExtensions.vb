''' <summary>
''' Valores numéricos escritos como literales de SQL: punto decimal y sin separador de miles,
''' sea cual sea la cultura del equipo. Un texto que no es número se escribe como cero.
''' </summary>
Public Module DefaultValuesExtensions

    ''' <summary>Dos decimales: 1234.5 da "1234.50".</summary>
    <Extension>
    Public Function F2_FormattedValue(valor As Decimal) As String
        Return Formatear(valor, "0.00")
    End Function

    ''' <summary>Texto de la cultura actual (o con punto decimal) a dos decimales; "" da "0.00".</summary>
    <Extension>
    Public Function F2_FormattedValue(valor As String) As String
        Return Formatear(ANumero(valor), "0.00")
    End Function

    ''' <summary>Cuatro decimales: 12.5 da "12.5000".</summary>
    <Extension>
    Public Function F4_FormattedValue(valor As Decimal) As String
        Return Formatear(valor, "0.0000")
    End Function

    Private Function Formatear(valor As Decimal, formato As String) As String
        Return valor.ToString(formato, CultureInfo.InvariantCulture)
    End Function

    Private Function ANumero(valor As String) As Decimal
        Dim numero As Decimal
        If valor Is Nothing Then Return 0D
        If Decimal.TryParse(valor, NumberStyles.Number, CultureInfo.CurrentCulture, numero) Then Return numero
        If Decimal.TryParse(valor, NumberStyles.Number, CultureInfo.InvariantCulture, numero) Then Return numero
        Return 0D
    End Function

End Module
