''' <summary>
''' Calcula el descuento que corresponde a una compra de estacionamiento segun
''' las reglas configuradas. Solo esta centrada en esa matematica; no conoce de
''' pantallas ni de armado de documentos.
''' </summary>
Public Class ClsCalculoDescuentoEstacionamiento

    Public Property montoOriginal As Decimal
    Public Property montoFinal As Decimal
    ''' <summary>
    ''' Minutos libres efectivamente descontados de la base. Solo se usa cuando
    ''' el descuento es por minutos (0 si fue por pesos).
    ''' </summary>
    Public Property minutosDescontados As Integer
    ''' <summary>
    ''' Pesos efectivamente descontados de la base.
    ''' </summary>
    Public Property pesosDescontados As Decimal
    Public Property idDescuentoAplicado As Long
    Public Property tipoDescuentoAplicado As String
    Public Property valorRegla As Decimal

    Public ReadOnly Property hayDescuento() As Boolean
        Get
            Return idDescuentoAplicado > 0
        End Get
    End Property

    Public ReadOnly Property montoDescuento() As Decimal
        Get
            Dim descuento As Decimal = montoOriginal - montoFinal
            Return If(descuento < 0, 0, descuento)
        End Get
    End Property

    ''' <summary>
    ''' Busca la regla activa que aplica y calcula el descuento sobre montoBase.
    ''' </summary>
    Public Function Calcular(montoCompra As Decimal, estadiaMinutos As Integer, tarifaPorMinuto As Decimal, montoBase As Decimal, dsReglas As DataSet) As Boolean
        ' Every result is reset first, so a call that finds no rule leaves no values from an
        ' earlier call.
        montoOriginal = montoBase
        montoFinal = montoBase
        minutosDescontados = 0
        pesosDescontados = 0
        idDescuentoAplicado = 0
        tipoDescuentoAplicado = String.Empty
        valorRegla = 0

        Dim Rfila As DataRow = SeleccionarRegla(montoCompra, dsReglas)
        If Rfila Is Nothing Then Return False

        idDescuentoAplicado = Convert.ToInt64(Rfila("id_descuento"))
        tipoDescuentoAplicado = Trim(Rfila("tipo_descuento").ToString())
        valorRegla = Convert.ToDecimal(Rfila("valor"))

        If tipoDescuentoAplicado = ClsDescuentoEstacionamiento.DESCUENTO_MIN Then
            CalcularPorMinutos(estadiaMinutos, tarifaPorMinuto, montoBase)
        Else
            CalcularPorPesos(montoBase)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns the first active row, in table order, whose range holds montoCompra. Both bounds are
    ''' inclusive, and a null, zero or negative hasta means no upper limit. With no tables or no
    ''' match it returns Nothing.
    ''' </summary>
    Private Function SeleccionarRegla(montoCompra As Decimal, dsReglas As DataSet) As DataRow
        If dsReglas Is Nothing OrElse dsReglas.Tables.Count = 0 Then Return Nothing
        For Each fila As DataRow In dsReglas.Tables(0).Rows
            If Not Convert.ToBoolean(fila("activo")) Then Continue For
            Dim Rdesde As Decimal = Convert.ToDecimal(fila("desde"))
            If montoCompra < Rdesde Then Continue For
            If Not IsDBNull(fila("hasta")) Then
                Dim Rhasta As Decimal = Convert.ToDecimal(fila("hasta"))
                If Rhasta > 0 AndAlso montoCompra > Rhasta Then Continue For
            End If
            Return fila
        Next
        Return Nothing
    End Function

    Private Sub CalcularPorMinutos(estadiaMinutos As Integer, tarifaPorMinuto As Decimal, montoBase As Decimal)
        Dim Rlibres As Integer = Convert.ToInt32(Redondear(valorRegla))
        ' Example: 5 free minutes, a 12-minute stay and 100 per minute give 7 charged minutes and
        ' montoFinal 700. With montoBase 1200, pesosDescontados is 500.
        Dim Raplicados As Integer = estadiaMinutos - Rlibres
        If Raplicados < 0 Then Raplicados = 0
        montoFinal = Raplicados * tarifaPorMinuto
        If montoFinal < 0 Then montoFinal = 0
        ' This records only the minutes the stay actually used, so a 3-minute stay under
        ' a 5-minute rule reports 3.
        minutosDescontados = Math.Min(Rlibres, estadiaMinutos)
        pesosDescontados = montoBase - montoFinal
        If pesosDescontados < 0 Then pesosDescontados = 0
    End Sub

    Private Sub CalcularPorPesos(montoBase As Decimal)
        Dim Rpesos As Decimal = Redondear(valorRegla)
        montoFinal = montoBase - Rpesos
        If montoFinal < 0 Then montoFinal = 0
        minutosDescontados = 0
        pesosDescontados = Math.Min(Rpesos, montoBase)
        If pesosDescontados < 0 Then pesosDescontados = 0
    End Sub

    Private Function Redondear(valor As Decimal) As Decimal
        ' Halves round away from zero, so 2.5 becomes 3 rather than 2.
        Return Math.Round(valor, 0, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' Texto para pintar en el ticket, por ejemplo "-5 min libres" cuando es por
    ''' minutos o "-$3.000" cuando es por pesos.
    ''' </summary>
    Public Function DescripcionDescuento() As String
        If Not hayDescuento Then Return String.Empty
        If tipoDescuentoAplicado = ClsDescuentoEstacionamiento.DESCUENTO_MIN Then
            Return "-" & minutosDescontados.ToString() & " min libres"
        End If
        ' This shows the rule's full value, which can exceed what was actually taken;
        ' DescripcionMontoDescuento shows the real saving.
        Return "-" & FormatoPesos(valorRegla)
    End Function

    ''' <summary>
    ''' Texto con el monto del ahorro, ej "-$1.500".
    ''' </summary>
    Public Function DescripcionMontoDescuento() As String
        If Not hayDescuento Then Return String.Empty
        Return "-" & FormatoPesos(montoDescuento)
    End Function

    Public Shared Function FormatoPesos(monto As Decimal) As String
        Return "$" & Format(monto, "#,##0")
    End Function

End Class
