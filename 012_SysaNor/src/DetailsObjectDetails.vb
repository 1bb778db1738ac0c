' Parses a signed sale-details reply. RootObjectDetails holds the raw JSON text and its Sign
' string. GetResponseData drops any characters before the first "{" and deserializes the rest into
' ResponseData, which carries the reply codes and a list of per-sale JsonDataDetails records. Sign
' is only carried here and is not checked.
Imports Newtonsoft.Json
Public Class DetailsObjectDetails

    Public Class RootObjectDetails
        Public Property JsonSerialized As String
        Public Property Sign As String

        Public Function GetResponseData() As ResponseData
            'EL SIGUIENTE INDEXOF EVITA PROBLEMAS DE CODIFICACION AL DESERIALIZAR
            Dim startIn As Integer = JsonSerialized.IndexOf("{"c)
            Dim substr As String = JsonSerialized.Substring(startIn)

            ' Json.NET matches names without regard to case, and keys missing from the JSON leave
            ' their defaults (0, Nothing).
            Return JsonConvert.DeserializeObject(Of ResponseData)(substr)
        End Function

    End Class

    Public Class ResponseData
        Public Property FunctionCode As Integer
        Public Property ResponseCode As Integer
        Public Property ResponseMessage As String
        ''' <summary>
        ''' Stays Nothing when the JSON has no SaleDetails key, so check it before looping.
        ''' </summary>
        Public Property SaleDetails As List(Of JsonDataDetails)
    End Class

    Public Class JsonDataDetails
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
        ''' <summary>
        ''' Being an Integer, digits with leading zeros such as "0123" come back as 123.
        ''' </summary>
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
