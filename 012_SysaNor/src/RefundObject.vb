' Parses a signed refund reply. RootObjectRefund keeps the raw JSON and its signature, and
' GetJsonData deserializes the whole string into JsonDataRefund, unlike the details reply, which
' drops leading characters first.
Imports Newtonsoft.Json
Public Class RefundObject

    Public Class RootObjectRefund
        Public Property JsonSerialized As String
        Public Property Sign As String

        Public Function GetJsonData() As JsonDataRefund
            ' A Nothing string, or text before the opening brace, makes Json.NET throw instead of
            ' returning an object.
            Return JsonConvert.DeserializeObject(Of JsonDataRefund)(JsonSerialized)

        End Function

    End Class
    Public Class JsonDataRefund
        Public Property FunctionCode As Integer
        Public Property ResponseCode As Integer
        Public Property ResponseMessage As String

        Public Property CommerceCode As Long
        Public Property TerminalId As String
        Public Property AuthorizationCode As String
        Public Property OperationId As Integer
        Public Property Success As Boolean
    End Class

End Class
