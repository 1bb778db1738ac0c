' Describes the data for a price-list import request: a header with contract, company, code, name,
' validity dates, type and margin type, plus a list of detail rows. Each detail row is keyed by a
' search code and carries seven numbered groups of three decimals and an integer margin. The
' Required attributes let DataAnnotations validation report the Spanish messages for missing
' header fields.
Imports System.ComponentModel.DataAnnotations

Public Class ClsImpListaPrecio
    Public Class ImportarListaPrecioCreate
        <Required(ErrorMessage:="El campo 'idContrato' es obligatorio.")>
        Public Property IdContrato() As Integer
        <Required(ErrorMessage:="El campo 'idEmpresa' es obligatorio.")>
        Public Property IdEmpresa() As Integer
        <Required(ErrorMessage:="El campo 'Codigo' es obligatorio.")>
        Public Property Codigo() As Integer
        ''' <summary>
        ''' With default settings, Required rejects a null, empty or whitespace-only name.
        ''' </summary>
        <Required(ErrorMessage:="El campo 'Nombre' es obligatorio.")>
        Public Property Nombre() As String
        <Required(ErrorMessage:="El campo 'Fecha Inicio' es obligatorio.")>
        Public Property FechaInicio() As DateTime
        <Required(ErrorMessage:="El campo 'Fecha Termino' es obligatorio.")>
        Public Property FechaTermino() As DateTime
        <Required(ErrorMessage:="El campo 'Tipo' es obligatorio.")>
        Public Property Tipo() As Integer
        <Required(ErrorMessage:="El campo 'Tipo Margen' es obligatorio.")>
        Public Property TipoMargen() As Integer
        ''' <summary>
        ''' This list has no Required attribute, so a header with a null or empty list passes
        ''' validation and consumers must handle both cases.
        ''' </summary>
        Public Property ListaPrecioDetalles() As List(Of ListaPrecioDetalle)
    End Class

    Public Class ListaPrecioDetalle
        ''' <summary>
        ''' Search code that identifies the row; no validation is declared on it.
        ''' </summary>
        Public Property Codbusqueda() As String
        Public Property Rf1() As Decimal
        Public Property Valor1() As Decimal
        Public Property ValorBruto1() As Decimal
        Public Property Rf2() As Decimal
        Public Property Valor2() As Decimal
        Public Property ValorBruto2() As Decimal
        Public Property Rf3() As Decimal
        Public Property Valor3() As Decimal
        Public Property ValorBruto3() As Decimal
        Public Property Rf4() As Decimal
        Public Property Valor4() As Decimal
        Public Property ValorBruto4() As Decimal
        Public Property Rf5() As Decimal
        Public Property Valor5() As Decimal
        Public Property ValorBruto5() As Decimal
        Public Property Rf6() As Decimal
        Public Property Valor6() As Decimal
        Public Property ValorBruto6() As Decimal
        Public Property Rf7() As Decimal
        Public Property Valor7() As Decimal
        Public Property ValorBruto7() As Decimal
        ''' <summary>
        ''' Unlike the decimal columns above, the margin is a whole number.
        ''' </summary>
        Public Property Margen As Integer
    End Class

End Class
