' Holds one record's values as auto-implemented read/write properties, with no methods,
' constructor logic or validation. Each value starts at its type default (0 for numbers, Nothing
' for strings) until a caller sets it. Ranges, formats and agreement between fields are not
' checked here, so the code that fills or reads an instance must enforce them.
Imports System.Data.SqlClient
Imports Prixus.Utiles.Ayudante
Imports Prixus.Utiles
Public Class EncabezadoOffline

    Public Property idContrato As Integer
    Public Property idEmpresa As Integer
    ''' <summary>
    ''' folio is the only Long property and every other numeric property is Integer, so only this
    ''' one can hold values beyond Integer range.
    ''' </summary>
    Public Property folio As Long
    Public Property codsii As Integer
    Public Property numleg As Integer
    Public Property fecdoc As String
    Public Property fecven As String
    Public Property rutcte As Integer
    ''' <summary>
    ''' References come as five fixed numbered slots (tipref, docref and fecref 1 to 5) rather than
    ''' a collection, so callers address each slot by name and a sixth would need new properties.
    ''' </summary>
    Public Property tipref1 As Integer
    Public Property docref1 As String
    Public Property tipref2 As Integer
    Public Property docref2 As String
    Public Property tipref3 As Integer
    Public Property docref3 As String
    Public Property tipref4 As Integer
    Public Property docref4 As String
    Public Property tipref5 As Integer
    Public Property docref5 As String
    Public Property codmon As Integer
    Public Property monpar As Integer
    Public Property codbod As Integer
    Public Property boddes As Integer
    Public Property codcen As Integer
    Public Property flgimp As String
    Public Property glosa As String
    Public Property gloser As String
    ''' <summary>
    ''' subtotal through total are independent properties, and none is recomputed from the others,
    ''' so keeping them consistent is up to the caller.
    ''' </summary>
    Public Property subtotal As Integer
    Public Property descuentos As Integer
    Public Property recargos As Integer
    Public Property neto As Integer
    Public Property iva As Integer
    Public Property total As Integer
    Public Property codpag As Integer
    Public Property plapag As Integer
    Public Property codlis As Integer
    Public Property codloc As Integer
    Public Property codcon As Integer
    Public Property codsuc As Integer
    Public Property exento As Integer
    Public Property codven As Integer
    Public Property pattra As String
    Public Property ruttra As Integer
    Public Property digtra As String
    Public Property dirdes As String
    Public Property regdes As String
    Public Property ciudes As String
    Public Property comdes As String
    Public Property coment As String
    Public Property motivo As Integer
    Public Property codana As Integer
    ''' <summary>
    ''' These are plain strings, so any text is accepted on assignment and nothing is parsed or
    ''' format-checked.
    ''' </summary>
    Public Property fecref1 As String
    Public Property fecref2 As String
    Public Property fecref3 As String
    Public Property fecref4 As String
    Public Property fecref5 As String
    Public Property bodori As Integer
    Public Property totimpadi As Integer
    ''' <summary>
    ''' Like nuevo and esCompra, this is an Integer rather than a Boolean, so nothing limits it to
    ''' two values.
    ''' </summary>
    Public Property saltarinvStock As Integer
    Public Property tipret As Integer
    Public Property ivaret As Integer
    Public Property seguro As Integer
    Public Property caja As Integer
    Public Property cajero As Integer
    Public Property pordescuento As Integer
    Public Property nuevo As Integer
    Public Property hordoc As String
    Public Property origen As Integer
    Public Property utm As Integer
    Public Property poriva As Integer
    Public Property indicadorservicio As Integer
    Public Property formapagoexportacion As Integer
    Public Property identificadorexportacion As String
    Public Property redondeo As Integer
    Public Property coditem As Integer
    Public Property esCompra As Integer


End Class
