Namespace PrixusDataAnnotations

    ''' <summary>
    ''' Valida que un Decimal quepa en una columna SQL decimal(precision, escala): a lo más
    ''' (precision - escala) dígitos enteros y a lo más escala decimales distintos de cero.
    ''' En ErrorMessage, {0} es el nombre de la propiedad, {1} la precisión, {2} la escala y
    ''' {3} el valor.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field, AllowMultiple:=False)>
    Public Class DataAnnotationDecimalValidator
        Inherits ValidationAttribute

        Private ReadOnly _precision As Integer
        Private ReadOnly _escala As Integer

        Public Sub New(precision As Integer, escala As Integer)
            _precision = precision
            _escala = escala
        End Sub

        Protected Overrides Function IsValid(value As Object, validationContext As ValidationContext) As ValidationResult
            If value Is Nothing Then Return ValidationResult.Success

            Dim valor As Decimal = Convert.ToDecimal(value)
            Dim limiteEntero As Decimal = CDec(Math.Pow(10, _precision - _escala))
            Dim cabe As Boolean = Math.Abs(valor) < limiteEntero
            If cabe Then
                Dim desplazado As Decimal = valor * CDec(Math.Pow(10, _escala))
                cabe = Decimal.Truncate(desplazado) = desplazado
            End If
            If cabe Then Return ValidationResult.Success

            Dim nombre As String = If(validationContext?.DisplayName, "")
            Dim mensaje As String = String.Format(ErrorMessageString, nombre, _precision, _escala, valor)
            Dim miembros As String() = If(validationContext?.MemberName Is Nothing, Nothing, {validationContext.MemberName})
            Return New ValidationResult(mensaje, miembros)
        End Function

    End Class

End Namespace
