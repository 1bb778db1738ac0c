' Parses a signed return reply with the same shape as the refund reply, plus a DateTime field.
' GetJsonData deserializes the full JSON string into JsonDataReturn and does not check the
' signature.
Imports Newtonsoft.Json
Public Class ReturnObject

    Public Class RootObjectReturn
        Public Property JsonSerialized As String
        Public Property Sign As String

        Public Function GetJsonData() As JsonDataReturn
            ' Any text before the opening brace makes parsing fail, since nothing is trimmed.
            Return JsonConvert.DeserializeObject(Of JsonDataReturn)(JsonSerialized)

        End Function

    End Class
    Public Class JsonDataReturn
        Public Property FunctionCode As Integer
        Public Property ResponseCode As Integer
        Public Property ResponseMessage As String

        Public Property CommerceCode As Long
        Public Property TerminalId As String
        Public Property AuthorizationCode As String
        Public Property OperationId As Integer
        Public Property Success As Boolean
        ''' <summary>
        ''' When the key is absent this stays at the Date default, midnight on 1 January of year 1.
        ''' </summary>
        Public Property DateTime As Date
    End Class

End Class
