Imports System.ComponentModel.DataAnnotations

''' <summary>
''' Forma de pago asociada al documento
''' </summary>
Public Class AutoServicioPvtPago

    ''' <summary>
    ''' Tipo de documento
    ''' </summary>
    Public Property tipdoc As Integer
    Public Property numdoc As Long
    ''' <summary>
    ''' RUT del cliente
    ''' </summary>
    Public Property rut As Long
    ''' <summary>
    ''' Identificador de la linea
    ''' </summary>
    Public Property linea As Integer
    ''' <summary>
    ''' Codigo de forma de pago
    ''' </summary>
    Public Property tipopago As Integer
    ''' <summary>
    ''' Monto de la forma de pago
    ''' </summary>
    <PrixusUtilesCSharp.PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property monto As Decimal
    ''' <summary>
    ''' Monto que el cliente entrega para pagar.
    ''' </summary>
    <PrixusUtilesCSharp.PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property montopago As Decimal
    ''' <summary>
    ''' Identificador de la operacion.
    ''' </summary>
    Public Property idoperacion As Long
    ''' <summary>
    ''' Sucursal en la que se realiza el pago.
    ''' </summary>
    Public Property sucursal As Integer
    ''' <summary>
    ''' Caja desde la que se realiza el pago.
    ''' </summary>
    Public Property caja As Integer
    ''' <summary>
    ''' Total de la operación.
    ''' </summary>
    <PrixusUtilesCSharp.PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property totalcancelado As Decimal
    ''' <summary>
    ''' Monto que se entrega de vuelto al cliente.
    ''' </summary>
    <PrixusUtilesCSharp.PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property vuelto As Decimal
    ''' <summary>
    ''' Identificador de la sesión de caja.
    ''' </summary>
    Public Property idcierre As Integer
    ''' <summary>
    ''' Tipo de pago TBK
    ''' </summary>
    <StringLength(2, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property tbktipopagotbk As String
    ''' <summary>
    ''' Tipo de tarjeta
    ''' </summary>
    <StringLength(3, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property tbktipotarjeta As String
    ''' <summary>
    ''' Objeto con la información de la transacción.
    ''' </summary>
    <StringLength(1000, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property tbk As String
    ''' <summary>
    ''' Allows 50 characters, while AutoServicioPvtPromocion.login_id allows only 15, so the same
    ''' text can pass here and fail there.
    ''' </summary>
    <StringLength(50, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property loging As String
    ''' <summary>
    ''' Glosa asociada a la transacción
    ''' </summary>
    <StringLength(50, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property glosa As String
    ''' <summary>
    ''' Held to precision 18, scale 4 like the other amounts, so a rounding value with more than
    ''' four decimals fails validation.
    ''' </summary>
    <PrixusUtilesCSharp.PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property redondeo As Decimal

    ''' <summary>
    ''' Every argument is stored as given; the StringLength and decimal validators are not checked
    ''' here, only when DataAnnotations validation is run on the object. Several neighbouring
    ''' parameters share a type (monto, montopago, totalcancelado and vuelto are Decimal;
    ''' tbktipopagotbk, tbktipotarjeta and tbk are String), so swapping positional arguments still
    ''' compiles; named arguments avoid that.
    ''' </summary>
    Public Sub New(tipdoc As Integer, numdoc As Long, rut As Long, linea As Integer, tipopago As Integer, monto As Decimal, montopago As Decimal, idoperacion As Long, sucursal As Integer, caja As Integer, totalcancelado As Decimal, vuelto As Decimal, idcierre As Integer, tbktipopagotbk As String, tbktipotarjeta As String, tbk As String, loging As String, glosa As String, redondeo As Decimal)
        Me.tipdoc = tipdoc
        Me.numdoc = numdoc
        Me.rut = rut
        Me.linea = linea
        Me.tipopago = tipopago
        Me.monto = monto
        Me.montopago = montopago
        Me.idoperacion = idoperacion
        Me.sucursal = sucursal
        Me.caja = caja
        Me.totalcancelado = totalcancelado
        Me.vuelto = vuelto
        Me.idcierre = idcierre
        Me.tbktipopagotbk = tbktipopagotbk
        Me.tbktipotarjeta = tbktipotarjeta
        ' Capped at 1000 characters; longer transaction data fails validation and is not truncated
        ' by this class.
        Me.tbk = tbk
        Me.loging = loging
        Me.glosa = glosa
        Me.redondeo = redondeo
    End Sub
End Class
