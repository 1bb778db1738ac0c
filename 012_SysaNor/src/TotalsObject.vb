''' <summary>
''' Follows the same layout as the sale reply, but for a totals reply. RootObjectTotals holds the
''' JSON text and its signature, and GetJsonData turns the text into a JsonDataTotals. The totals
''' come as flat pairs, a count and a decimal total for each kind of sale, cancellation, tip or
''' return. Callers read them straight off the parsed object, because nothing here adds them up or
''' checks them against TxCount or TxTotal.
''' </summary>
Public Class TotalsObject

    Public Class RootObjectTotals
        Public Property JsonSerialized As String
        Public Property Sign As String
        ''' <summary>
        ''' Builds a new JsonDataTotals from JsonSerialized on each call. Json.NET matches JSON keys
        ''' to these property names without regard to case.
        ''' </summary>
        Public Function GetJsonData() As JsonDataTotals
            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of JsonDataTotals)(Me.JsonSerialized)
        End Function
    End Class

    Public Class JsonDataTotals
        ''' <summary>
        ''' FunctionCode, ResponseCode and ResponseMessage repeat the header fields of JsonDataSale,
        ''' so both kinds of reply can be checked the same way.
        ''' </summary>
        Public Property FunctionCode As Integer
        Public Property ResponseCode As Integer
        Public Property ResponseMessage As String

        Public Property TxCount As Integer
        Public Property TxTotal As Decimal
        Public Property CountCreditSales As Integer
        Public Property TotalCreditSales As Decimal
        Public Property CountDebitSales As Integer
        Public Property TotalDebitSales As Decimal
        Public Property CountPrepaidSales As Integer
        Public Property TotalPrepaidSales As Decimal
        Public Property CountQrCreditSales As Integer
        Public Property TotalQrCreditSales As Decimal
        Public Property CountQrDebitSales As Integer
        Public Property TotalQrDebitSales As Decimal
        Public Property CountQrPrepaidSales As Integer
        Public Property TotalQrPrepaidSales As Decimal
        Public Property CountCashSales As Integer
        Public Property TotalCashSales As Decimal
        Public Property CountCashSalesOff As Integer
        Public Property TotalCashSalesOff As Decimal
        Public Property CountCreditAdvances As Integer
        Public Property TotalCreditAdvances As Decimal
        Public Property CountCancelCredit As Integer
        Public Property TotalCancelCredit As Decimal
        Public Property CountCancelDebit As Integer
        Public Property TotalCancelDebit As Decimal
        Public Property CountCancelPrepaid As Integer
        Public Property TotalCancelPrepaid As Decimal
        Public Property CountCancelQrCredit As Integer
        Public Property TotalCancelQrCredit As Decimal
        Public Property CountCancelQrDebit As Integer
        Public Property TotalCancelQrDebit As Decimal
        Public Property CountCancelQrPrepaid As Integer
        Public Property TotalCancelQrPrepaid As Decimal
        Public Property CountTips As Integer
        Public Property TotalTips As Decimal
        Public Property CountReturns As Integer
        Public Property TotalReturns As Decimal
    End Class

End Class
