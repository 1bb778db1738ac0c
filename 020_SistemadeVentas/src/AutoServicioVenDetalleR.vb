' Holds one line of a self-service sale, flattening header fields (enc_ prefix) and line fields
' (det_ prefix) into one object along with stock, cost, tax and discount figures. Attributes on
' the properties set the limits that data-annotation validation checks: StringLength caps text
' length, and the library's decimal validator checks each Decimal against a pair of digit limits.
' The constructor is the only logic. It copies most values from its arguments, stamps creation and
' document times from the clock, and forces the remaining fields to fixed defaults, so a new
' instance needs no further setup.
Imports System.ComponentModel.DataAnnotations
Imports PrixusUtilesCSharp.PrixusDataAnnotations
Public Class AutoServicioVenDetalleR


    'Detallevn
    '    grudoc, coddoc, numinv, numlin, codfam, codsub,
    '    codart, nomart, codbus, coduni, cantidad, salcan,
    '    costo,  preuni, pretot, codbod, boddes, glolin, 
    '    fecent, numlinorden, porcadicional, adicional, codcen, codana,
    Public Property enc_grudoc As Integer
    ''' <summary>
    ''' Header keys are stored on the line itself, so each instance carries its document identity
    ''' without a separate header object.
    ''' </summary>
    Public Property enc_coddoc As Integer
    Public Property enc_numinv As Integer
    ''' <summary>
    ''' In the message, {0} becomes the property name and {1} the maximum, so a 12-character login
    ''' reports " El largo max de enc_loging es de 10..".
    ''' </summary>
    <StringLength(10, ErrorMessage:=" El largo max de {0} es de {1}..")>
    Public Property enc_loging As String
    Public Property enc_fecing As Date
    <StringLength(10, ErrorMessage:=" El largo max de {0} es de {1}.")>
    Public Property enc_logmod As String
    Public Property enc_fecmod As Date
    Public Property enc_codbod As Integer
    Public Property enc_boddes As Integer
    Public Property det_numlin As Integer
    <StringLength(30, ErrorMessage:=" El largo max de {0} es de {1}.")>
    Public Property det_codfam As String
    <StringLength(30, ErrorMessage:=" El largo max de {0} es de {1}.")>
    Public Property det_codsub As String
    <StringLength(30, ErrorMessage:=" El largo max de {0} es de {1}.")>
    Public Property det_codart As String
    <StringLength(100, ErrorMessage:=" El largo max de {0} es de {1}.")>
    Public Property det_nomart As String
    <StringLength(30, ErrorMessage:=" El largo max de {0} es de {1}.")>
    Public Property det_codbus As String
    Public Property det_coduni As Integer
    ''' <summary>
    ''' The validator comes from the PrixusUtilesCSharp library. Its two numbers fill {1} and {2}
    ''' and the offending value fills {3}, so a failing quantity reports its scale as
    ''' det_cantidad(14,4).
    ''' </summary>
    <DataAnnotationDecimalValidator(14, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property det_cantidad As Decimal
    <DataAnnotationDecimalValidator(14, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property det_salcan As Decimal
    Public Property det_unialt As Integer
    <DataAnnotationDecimalValidator(14, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property det_canalt As Decimal
    <DataAnnotationDecimalValidator(14, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property det_preuni As Decimal
    <DataAnnotationDecimalValidator(14, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property det_pretot As Decimal
    Public Property det_codbod As Integer
    Public Property det_boddes As Integer
    <StringLength(2000, ErrorMessage:=" El largo max de {0} es de {1}.")>
    Public Property det_glolin As String
    ''' <summary>
    ''' Cost uses the wider 18,4 pair, while quantities and prices use 14,4.
    ''' </summary>
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property det_costo As Decimal
    Public Property det_fecent As Date
    Public Property det_fecdoc As Date
    Public Property det_numlinorden As Integer
    ''' <summary>
    ''' Percentages use the narrower 10,2 pair, while the matching amounts det_descuento and
    ''' det_adicional use 18,4.
    ''' </summary>
    <DataAnnotationDecimalValidator(10, 2, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property det_porcdescuento As Decimal
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property det_descuento As Decimal
    <DataAnnotationDecimalValidator(10, 2, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property det_porcadicional As Decimal
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property det_adicional As Decimal
    Public Property det_codcen As Integer
    Public Property det_codana As Integer
    Public Property det_tip_impadi As Integer

    ''' <summary>
    ''' Initializers from here on run before the constructor body, which then overwrites most of
    ''' them with arguments; saltarStock and pos_item are set to the same values again.
    ''' </summary>
    Public Property saltarStock As Integer = 0
    Public Property det_codloc As Integer = 0
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property det_preunibruto As Decimal = 0
    ''' <summary>
    ''' det_np is the only Long property and is filled from the &amp; parameter.
    ''' </summary>
    Public Property det_np As Long = 0
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property saldoGral As Decimal = 0
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property stockGral As Decimal = 0
    Public Property det_fechacosto As Date
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property costoBodega As Decimal
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property stockBodega As Decimal
    <StringLength(8, ErrorMessage:=" El largo max de {0} es de {1}.")>
    Public Property idlinearef As String = ""
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property imp_base As Decimal = 0
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property imp_variable As Decimal = 0
    Public Property listaprecio As Integer = 0
    Public Property preciovar As Integer = 0
    Public Property tipoexento As Integer = 0
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property descuentoneto As Decimal = 0
    <DataAnnotationDecimalValidator(18, 4, ErrorMessage:=" Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property descuentoglobal As Decimal = 0
    Public Property promocion As Integer = 0

    <StringLength(50, ErrorMessage:=" El largo max de {0} es de {1}.")>
    Public Property pos_item As String = ""

    ''' <summary>
    ''' Type characters set the parameter types: % is Integer, $ String, @ Decimal and &amp; Long.
    ''' Each parameter shares its name with a property and hides it, so Me. is needed to reach that
    ''' property, while a bare name that is not a parameter, as in the default assignments below,
    ''' reaches the property directly. Arguments are positional and many share a type, so swapping
    ''' neighbours such as det_cantidad and det_salcan still compiles.
    ''' </summary>
    Public Sub New(
        enc_grudoc%, enc_coddoc%, enc_numinv%,
        enc_loging$, enc_codbod%,
        det_numlin%,
        det_codfam$, det_codsub$, det_codart$, det_nomart$,
        det_codbus$, det_coduni%, det_cantidad@, det_salcan@,
        det_preuni@, det_pretot@, det_boddes%, det_costo@,
        det_fecent As Date, det_numlinorden%, det_porcadicional@, det_adicional@,
        det_codcen%, det_tip_impadi%, det_codloc%, det_preunibruto@,
        det_np&, saldoGral@, stockGral@, det_fechacosto As Date,
        costoBodega@, stockBodega@, idlinearef$, imp_base@, imp_variable@,
        listaprecio%, preciovar%, tipoexento%, descuentoneto@, descuentoglobal@, promocion%)

        Me.enc_grudoc = enc_grudoc
        Me.enc_coddoc = enc_coddoc
        Me.enc_numinv = enc_numinv
        Me.enc_loging = enc_loging
        ' Now is read separately for enc_fecing, enc_fecmod and det_fecdoc, so the three stamps
        ' can differ by a few ticks.
        Me.enc_fecing = Now
        ' The creating login is also recorded as the last modifier.
        Me.enc_logmod = enc_loging
        Me.enc_fecmod = Now
        Me.enc_codbod = enc_codbod
        ' enc_boddes is not a parameter, so this sets the property; det_boddes below comes from
        ' its own argument instead.
        enc_boddes = 0 'no se usa pero queda para compatibilidad 
        Me.det_numlin = det_numlin
        Me.det_codfam = det_codfam
        Me.det_codsub = det_codsub
        Me.det_codart = det_codart
        Me.det_nomart = det_nomart
        Me.det_codbus = det_codbus
        Me.det_coduni = det_coduni
        Me.det_cantidad = det_cantidad
        Me.det_salcan = det_salcan
        ' The alternate unit and quantity have no parameters and always start at zero.
        det_unialt = 0
        det_canalt = 0
        Me.det_preuni = det_preuni
        Me.det_pretot = det_pretot
        ' The line's warehouse is taken from the header warehouse argument, since there is no
        ' det_codbod parameter.
        det_codbod = enc_codbod
        Me.det_boddes = det_boddes
        det_glolin = String.Empty
        Me.det_costo = det_costo
        Me.det_fecent = det_fecent
        ' The document date is stamped from the clock, while det_fecent comes from the caller.
        det_fecdoc = Now
        Me.det_numlinorden = det_numlinorden
        ' The line discount percentage and amount start at zero; the discount arguments
        ' descuentoneto and descuentoglobal fill separate properties.
        det_porcdescuento = 0
        det_descuento = 0
        Me.det_porcadicional = det_porcadicional
        Me.det_adicional = det_adicional
        Me.det_codcen = det_codcen
        det_codana = 0
        Me.det_tip_impadi = det_tip_impadi
        ' This repeats the initializer's value of 0; the constructor offers no argument to change
        ' it.
        saltarStock = 0
        Me.det_codloc = det_codloc
        Me.det_preunibruto = det_preunibruto
        Me.det_np = det_np
        Me.saldoGral = saldoGral
        Me.stockGral = stockGral
        Me.det_fechacosto = det_fechacosto
        Me.costoBodega = costoBodega
        Me.stockBodega = stockBodega
        Me.idlinearef = idlinearef
        Me.imp_base = imp_base
        Me.imp_variable = imp_variable
        Me.listaprecio = listaprecio

        Me.preciovar = preciovar
        Me.tipoexento = tipoexento
        Me.descuentoneto = descuentoneto
        Me.descuentoglobal = descuentoglobal
        Me.promocion = promocion
        ' pos_item has no parameter and always starts empty, within its 50-character limit.
        pos_item = ""
    End Sub


End Class
