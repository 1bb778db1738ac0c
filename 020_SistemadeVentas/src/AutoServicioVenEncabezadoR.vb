' Holds the header of a sales document for a self-service sale, filled from a small set of caller
' values while the constructor sets every other field to a fixed default. Attributes from
' System.ComponentModel.DataAnnotations and PrixusDataAnnotations declare maximum string lengths
' and decimal precision and scale for many properties, but they only take effect when some
' validator evaluates them. The constructor takes the tax amount from the gap between total and
' subtotal instead of computing it from the rate. Every property stays publicly writable, so
' callers can adjust any default after construction.
Imports System.ComponentModel.DataAnnotations
Imports PrixusUtilesCSharp

''' <summary>
''' Clase encabezado venta solamente con los valores necesarios para el auto servicio el resto de propiedades se inicializan por defecto
''' </summary>
Public Class AutoServicioVenEncabezadoR

#Region " Campos "
    ''' <summary>
    ''' Plain integer, date and boolean properties carry no attribute, so nothing here limits their
    ''' range.
    ''' </summary>
    Public Property enc_grudoc As Integer
    Public Property enc_coddoc As Integer
    Public Property enc_codsii As Integer
    Public Property enc_numinv As Integer
    Public Property enc_numleg As Integer
    Public Property enc_fecdoc As Date
    Public Property enc_fecven As Date
    Public Property enc_rutcte As Integer
    Public Property enc_tipref1 As Integer
    ''' <summary>
    ''' StringLength caps the string at 20 characters; the message fills {0} with the property name
    ''' and {1} with the limit. The constructor sets this and the other reference strings to
    ''' String.Empty, which always passes.
    ''' </summary>
    <StringLength(20, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_docref1 As String
    Public Property enc_tipref2 As Integer
    <StringLength(20, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_docref2 As String
    Public Property enc_tipref3 As Integer
    <StringLength(20, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_docref3 As String
    Public Property enc_tipref4 As Integer
    <StringLength(20, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_docref4 As String
    Public Property enc_tipref5 As Integer
    <StringLength(20, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_docref5 As String
    Public Property enc_codmon As Integer
    ''' <summary>
    ''' Validated with precision 10 and scale 4, tighter than the 18,4 used by the amount fields
    ''' below, so larger values fail validation here even though the Decimal type can hold them.
    ''' </summary>
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(10, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property enc_monpar As Decimal
    Public Property enc_codbod As Integer
    Public Property enc_boddes As Integer
    Public Property enc_codcen As Integer
    <StringLength(50, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_flgimp As String
    <StringLength(50, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_glosa As String
    <StringLength(3000, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_gloser As String
    ''' <summary>
    ''' Precision 18, scale 4: up to 18 significant digits with at most 4 after the decimal point.
    ''' The message also uses {3} for the offending value.
    ''' </summary>
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property enc_subtotal As Decimal
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property enc_descuentos As Decimal
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property enc_recargos As Decimal
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property enc_neto As Decimal
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property enc_iva As Decimal
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property enc_total As Decimal
    Public Property enc_codpag As Integer
    Public Property enc_plapag As Integer
    Public Property enc_codlis As Integer
    Public Property enc_codloc As Integer
    Public Property enc_codcon As Integer
    Public Property enc_codsuc As Integer
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property enc_exento As Decimal
    Public Property enc_codven As Integer
    <StringLength(10, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_pattra As String
    Public Property enc_ruttra As Integer
    <StringLength(1, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_digtra As String
    <StringLength(100, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_dirdes As String
    <StringLength(50, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_regdes As String
    <StringLength(50, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_ciudes As String
    <StringLength(50, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_comdes As String
    <StringLength(500, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_coment As String
    Public Property enc_motivo As Integer
    Public Property enc_codana As Integer
    <StringLength(15, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_loging As String
    Public Property enc_fecing As Date
    <StringLength(15, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property enc_logmod As String
    Public Property enc_fecmod As Date
    Public Property enc_fecref1 As Date
    Public Property enc_fecref2 As Date
    Public Property enc_fecref3 As Date
    Public Property enc_fecref4 As Date
    Public Property enc_fecref5 As Date
    Public Property enc_bodori As Integer
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property enc_totimpadi As Decimal
    ''' <summary>
    ''' These initializers run before the constructor body, which then assigns every one of them
    ''' again, some to different values: encnuevo 1, origen 2, identificadorexportacion "0" and
    ''' enc_autoFolio True.
    ''' </summary>
    Public Property saltarinvStock As Integer = 0
    Public Property enc_tipret As Integer = 0
    Public Property enc_ivaret As Integer = 0
    Public Property enc_seguro As Integer = 0
    Public Property enc_caja As Integer = 0
    Public Property enc_cajero As Integer = 0
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property enc_pordescuento As Decimal = 0.00D
    Public Property encnuevo As Integer = 0
    ''' <summary>
    ''' 1900-01-01 serves throughout this class as the placeholder for dates with no real value.
    ''' </summary>
    Public Property hordoc As Date = New Date(1900, 1, 1)
    Public Property origen As Integer = 0
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property utm As Decimal = 0.00D
    <PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property poriva As Decimal = 0.00D
    Public Property indicadorservicio As Integer = 0
    Public Property formapagoexportacion As Integer = 0
    <StringLength(200, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property identificadorexportacion As String = ""
    Public Property redondeo As Integer = 0
    Public Property coditem As Integer = 0
    Public Property esCompra As Integer = 0
    Public Property enc_autoFolio As Boolean = False

#End Region


#Region "Constructores"

    ''' <summary>
    ''' Only the subtotal, total, tax rate and identifying codes come from the caller. If enc_rutcte
    ''' is omitted it takes the default 66666666.
    ''' </summary>
    Public Sub New(enc_grudoc As Integer, enc_coddoc As Integer, enc_codsii As Integer, enc_codlis As Integer, enc_codloc As Integer, enc_codven As Integer, enc_caja As Integer, enc_cajero As Integer, enc_codbod As Integer,
                   enc_codcen As Integer, poriva As Decimal, enc_subtotal As Decimal, enc_total As Decimal, redondeo As Integer, enc_fecven As Date, enc_codpag As Integer, enc_fecdoc As Date,
                   enc_codcon As Integer, enc_codsuc As Integer, enc_loging As String, Optional enc_rutcte As Integer = 66666666)

#Region "Poner en Valores"

        Me.enc_grudoc = enc_grudoc
        Me.enc_coddoc = enc_coddoc
        Me.enc_codsii = enc_codsii
        Me.enc_numinv = enc_numinv
        Me.enc_numleg = 0
        Me.enc_fecdoc = enc_fecdoc
        Me.enc_fecven = enc_fecven
        Me.enc_rutcte = enc_rutcte
        ' All five reference slots start empty: type 0, empty document string and a 1900-01-01
        ' date set further down, so the header references no other document.
        Me.enc_tipref1 = 0
        Me.enc_docref1 = String.Empty
        Me.enc_tipref2 = 0
        Me.enc_docref2 = String.Empty
        Me.enc_tipref3 = 0
        Me.enc_docref3 = String.Empty
        Me.enc_tipref4 = 0
        Me.enc_docref4 = String.Empty
        Me.enc_tipref5 = 0
        Me.enc_docref5 = String.Empty
        ' Currency code and its parity are both fixed at 1. Every field set to a literal in this
        ' region ignores the caller.
        Me.enc_codmon = 1
        Me.enc_monpar = 1
        Me.enc_codbod = enc_codbod
        Me.enc_boddes = 0
        Me.enc_codcen = enc_codcen
        Me.enc_flgimp = "N"
        Me.enc_glosa = String.Empty
        Me.enc_gloser = ""
        Me.enc_subtotal = enc_subtotal
        ' Discounts, surcharges and the exempt amount are zero, which is why the net amount below
        ' can simply equal the subtotal.
        Me.enc_descuentos = 0.00R
        Me.enc_recargos = 0.00R
        ' Net copies the subtotal. If the caller's subtotal already had discounts applied, they
        ' are not recorded separately because enc_descuentos is zero.
        Me.enc_neto = enc_subtotal
        ' Tax is the total minus the subtotal, not subtotal times poriva. For example, subtotal
        ' 1000 and total 1190 give enc_iva 190 whatever poriva says. Nothing checks the order, so
        ' a total below the subtotal yields a negative tax.
        Me.enc_iva = enc_total - enc_subtotal
        Me.enc_total = enc_total
        Me.enc_codpag = enc_codpag
        Me.enc_plapag = 0
        Me.enc_codlis = enc_codlis
        Me.enc_codloc = enc_codloc
        Me.enc_codcon = enc_codcon
        Me.enc_codsuc = enc_codsuc
        Me.enc_exento = 0.00R
        Me.enc_codven = enc_codven
        Me.enc_pattra = String.Empty
        Me.enc_ruttra = 0
        Me.enc_digtra = String.Empty
        Me.enc_dirdes = String.Empty
        Me.enc_regdes = String.Empty
        Me.enc_ciudes = String.Empty
        Me.enc_comdes = String.Empty
        Me.enc_coment = String.Empty
        Me.enc_motivo = 0
        Me.enc_codana = 0
        ' The same login fills both the creator and the last-modifier fields, so a fresh header
        ' shows no separate edit.
        Me.enc_loging = enc_loging
        ' Now.Date keeps only the local calendar date at construction, with the time set to
        ' midnight. The creation and modification dates therefore match and carry no time of day.
        Me.enc_fecing = Now.Date
        Me.enc_logmod = enc_loging
        Me.enc_fecmod = Now.Date
        Me.enc_fecref1 = New Date(1900, 1, 1)
        Me.enc_fecref2 = New Date(1900, 1, 1)
        Me.enc_fecref3 = New Date(1900, 1, 1)
        Me.enc_fecref4 = New Date(1900, 1, 1)
        Me.enc_fecref5 = New Date(1900, 1, 1)
        Me.enc_bodori = 0
        Me.enc_totimpadi = 0.00R
        Me.saltarinvStock = 0
        Me.enc_tipret = 0
        Me.enc_ivaret = 0
        Me.enc_seguro = 0
        Me.enc_caja = enc_caja
        Me.enc_cajero = enc_cajero
        Me.enc_pordescuento = 0.00R
        Me.encnuevo = 1
        ' The document hour is left at the 1900-01-01 placeholder rather than the current time, so
        ' the constructor records no time of day anywhere.
        Me.hordoc = New Date(1900, 1, 1)
        Me.origen = 2
        Me.utm = 0.00R
        ' Stored as given for later use. Within this class it plays no part in computing enc_iva.
        Me.poriva = poriva
        Me.indicadorservicio = 0
        Me.formapagoexportacion = 0
        ' Set to the string "0", not the empty string used as the property initializer, so code
        ' that tests for an empty value sees it as filled.
        Me.identificadorexportacion = "0"
        Me.redondeo = redondeo
        Me.coditem = 0
        Me.esCompra = 0
        ' Always True after construction, together with enc_numleg 0. The class itself assigns no
        ' legal number.
        Me.enc_autoFolio = True
#End Region

    End Sub

#End Region


End Class
