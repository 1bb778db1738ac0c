''' <summary>
''' Los mismos valores formateados de PrixusUtiles.DefaultValuesExtensions, bajo el nombre con que
''' los importan otros archivos.
''' </summary>
Public Module DefaultValuesExtensions

    <Extension>
    Public Function F2_FormattedValue(valor As Decimal) As String
        Return PrixusUtiles.DefaultValuesExtensions.F2_FormattedValue(valor)
    End Function

    <Extension>
    Public Function F2_FormattedValue(valor As String) As String
        Return PrixusUtiles.DefaultValuesExtensions.F2_FormattedValue(valor)
    End Function

End Module
