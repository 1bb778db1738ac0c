''' <summary>
''' One line of a document recorded offline (the "detalle" list of the offline JSON file that
''' ClsFacturacionOffline writes beside EncabezadoOffline).
''' </summary>
Public Class DetalleOffline

    Public Property codbod As Integer
    Public Property boddes As Integer
    Public Property codbus As String
    Public Property cantidad As Decimal
    Public Property salcan As Decimal
    Public Property unialt As Integer
    Public Property canalt As Decimal
    Public Property preuni As Decimal
    Public Property preuniadi As Decimal
    Public Property pretot As Decimal
    Public Property pretotadi As Decimal
    Public Property codbodDet As Integer
    Public Property boddesDet As Integer
    Public Property glolin As String
    Public Property fecent As String
    Public Property fecdoc As String
    Public Property porcdescuento As Decimal
    Public Property descuento As Decimal
    Public Property porcadicional As Decimal
    Public Property adicional As Decimal
    Public Property codcen As Integer
    Public Property codana As Integer
    Public Property tipImpadi As Integer
    Public Property saltarStock As Integer
    Public Property codloc As Integer
    Public Property preunibruto As Decimal
    Public Property np As Long
    Public Property fechaCosto As String
    Public Property impBase As Decimal
    Public Property impVariable As Decimal
    Public Property listaPrecio As Integer
    Public Property precioVar As Integer
    Public Property tipoExento As Integer
    Public Property descuentoNeto As Decimal
    Public Property descuentoGlobal As Decimal
    Public Property promocion As Integer
    Public Property posItem As String

End Class
