Imports System.ComponentModel.DataAnnotations

''' <summary>
''' Objeto que almacena las promociones de un documneto
''' </summary>
Public Class AutoServicioPvtPromocion

    ''' <summary>
    ''' Código SII del documento
    ''' </summary>
    Public Property codsii As Integer
    ''' <summary>
    ''' Número del documento
    ''' </summary>
    Public Property numinv As Integer
    ''' <summary>
    ''' Identificador de la línea del documento afectada
    ''' </summary>
    Public Property linea As Integer
    ''' <summary>
    ''' Tipo de la promoción
    ''' </summary>
    Public Property tipopromocion As Integer
    ''' <summary>
    ''' Identificador de la promoción aplicada
    ''' </summary>
    <StringLength(100, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property idpromocion As String
    ''' <summary>
    ''' Usuario que aplica la promoción
    ''' </summary>
    <StringLength(100, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property loginaprobado As String
    ''' <summary>
    ''' Porcentaje del descuento aplicado
    ''' </summary>
    <PrixusUtilesCSharp.PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property porcdescuento As Decimal
    ''' <summary>
    ''' Monto del decuento aplicado
    ''' </summary>
    <PrixusUtilesCSharp.PrixusDataAnnotations.DataAnnotationDecimalValidator(18, 4, ErrorMessage:="Propiedad {0} con el valor {3} no cumple con la escala {0}({1},{2})")>
    Public Property montodescuento As Decimal
    ''' <summary>
    ''' Usuario que aplica la promoción
    ''' </summary>
    <StringLength(15, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property login_id As String
    ''' <summary>
    ''' String identifier kept beside the Integer linea; the constructor sets both independently, so
    ''' nothing here keeps them consistent.
    ''' </summary>
    <StringLength(50, ErrorMessage:="El largo max de {0} es de {1}")>
    Public Property idlinea As String

    ''' <summary>
    ''' Stores each argument unchecked; the length and decimal limits apply only when the object is
    ''' validated. loginaprobado and login_id are neighbouring String parameters with limits of 100
    ''' and 15, so swapping them compiles but can fail validation.
    ''' </summary>
    Public Sub New(codsii As Integer, numinv As Integer, linea As Integer, tipopromocion As Integer, idpromocion As String, loginaprobado As String, porcdescuento As Decimal, montodescuento As Decimal, login_id As String, idlinea As String)
        Me.codsii = codsii
        Me.numinv = numinv
        Me.linea = linea
        Me.tipopromocion = tipopromocion
        Me.idpromocion = idpromocion
        Me.loginaprobado = loginaprobado
        Me.porcdescuento = porcdescuento
        Me.montodescuento = montodescuento
        Me.login_id = login_id
        Me.idlinea = idlinea
    End Sub
End Class
