''' <summary>
''' Holds the two layers of a sale reply. RootObjectSale carries a JSON text and a signature string,
''' and GetJsonData parses the text into a JsonDataSale when asked. Only GetJsonData reads the text,
''' and the shown code never reads Sign.
''' </summary>
Public Class SaleJObject

    Public Class RootObjectSale
        Public Property JsonSerialized As String
        Public Property Sign As String
        ''' <summary>
        ''' Parses JsonSerialized again on every call, so changes to a returned object are not kept.
        ''' JSON fields missing from the text leave numbers at 0, strings at Nothing and dates at
        ''' Date.MinValue.
        ''' </summary>
        Public Function GetJsonData() As JsonDataSale
            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of JsonDataSale)(Me.JsonSerialized)
        End Function
    End Class

    Public Class JsonDataSale
        Public Property FunctionCode As Integer
        Public Property ResponseCode As Integer
        Public Property ResponseMessage As String
        Public Property CommerceCode As Long
        Public Property TerminalId As String
        Public Property Ticket As String
        Public Property AuthorizationCode As String
        Public Property Amount As Decimal
        Public Property SharesNumber As Integer
        Public Property SharesAmount As Decimal
        Public Property Last4Digits As Integer
        Public Property OperationId As Integer

        Public Property CardType As String
        Public Property AccountingDate As Date
        Public Property AccountNumber As String
        Public Property CardBrand As String
        Public Property RealDate As Date
        Public Property EmployeeId As Integer
        Public Property Tip As Decimal
        Public Property SaleType As Integer
        Public Property PosMode As Integer
    End Class

End Class
